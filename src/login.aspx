<%@ Page AutoEventWireup="false" CodeBehind="login.aspx.vb" Inherits="Allevel.login" %>

<!DOCTYPE html>
<html>
<head runat="server">
    <title>Login</title>
</head>
<body>
    <form id="form1" runat="server">
        <h2>Staff login</h2>
        <p>
            Phone: <asp:TextBox ID="textPhone" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="textPhone" ErrorMessage="Phone is required" ForeColor="Red" />
        </p>
        <p>
            Password: <asp:TextBox ID="textPass" runat="server" TextMode="Password" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="textPass" ErrorMessage="Password is required" ForeColor="Red" />
        </p>
        <asp:LinkButton ID="linkLogin" runat="server" Text="Login" />
        <p><asp:Label ID="lableUserNotFound" runat="server" ForeColor="Red" /></p>
        <asp:SqlDataSource ID="sdsChangePass" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
            SelectCommand="SELECT * FROM users WHERE deleted = 0" />
    </form>
</body>
</html>
