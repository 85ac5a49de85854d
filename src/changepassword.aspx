<%@ Page Title="Change password" MasterPageFile="~/site.2.Master" AutoEventWireup="false" CodeBehind="changepassword.aspx.vb" Inherits="Allevel.changepassword" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Change password</h2>
    <p>Current password: <asp:Label ID="LblOldPass" runat="server" /></p>
    <p>New password: <asp:TextBox ID="txtPass" runat="server" TextMode="Password" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="txtPass" ErrorMessage="Password is required" ForeColor="Red" /></p>
    <p>Confirm password: <asp:TextBox ID="txtConfPass" runat="server" TextMode="Password" />
        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtConfPass" ErrorMessage="Confirm the password" ForeColor="Red" />
        <asp:CompareValidator ID="CompareValidator1" runat="server" ControlToValidate="txtConfPass" ControlToCompare="txtPass" ErrorMessage="Passwords differ" ForeColor="Red" /></p>
    <asp:LinkButton ID="btnAdd" runat="server" Text="Save" />
    <asp:HiddenField ID="txtEnPass" runat="server" />
    <asp:SqlDataSource ID="sdsChangePass" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT user_pass FROM users WHERE sysUser_id = @uid"
        UpdateCommand="UPDATE users SET user_pass = @user_pass WHERE sysUser_id = @uid">
        <SelectParameters>
            <asp:QueryStringParameter Name="uid" QueryStringField="uid" />
        </SelectParameters>
        <UpdateParameters>
            <asp:ControlParameter Name="user_pass" ControlID="txtEnPass" PropertyName="Value" />
            <asp:QueryStringParameter Name="uid" QueryStringField="uid" />
        </UpdateParameters>
    </asp:SqlDataSource>
</asp:Content>
