<%@ Page Title="Admins" MasterPageFile="~/site.2.Master" AutoEventWireup="false" CodeBehind="admins.aspx.vb" Inherits="Allevel.admins" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Admins</h2>
    <asp:LinkButton ID="LinkButton4" runat="server" Text="Add admin" CausesValidation="false" />
    <asp:Panel ID="PanelInsert" runat="server" Visible="false">
        <p>First name: <asp:TextBox ID="txtFname" runat="server" />
            <asp:RequiredFieldValidator ID="RQLong" runat="server" ControlToValidate="txtFname" ErrorMessage="First name is required" ForeColor="Red" /></p>
        <p>Last name: <asp:TextBox ID="txtLname" runat="server" />
            <asp:RequiredFieldValidator ID="RQLat" runat="server" ControlToValidate="txtLname" ErrorMessage="Last name is required" ForeColor="Red" /></p>
        <p>Phone: <asp:TextBox ID="txtPhone" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtPhone" ErrorMessage="Phone is required" ForeColor="Red" /></p>
        <p>Email: <asp:TextBox ID="txtEmail" runat="server" /></p>
        <p><asp:CheckBox ID="CheckBoxActive" runat="server" Text="Active" Checked="true" /></p>
        <p>Role: <asp:DropDownList ID="ddlRole" runat="server">
                <asp:ListItem Value="admin">admin</asp:ListItem>
                <asp:ListItem Value="user">user</asp:ListItem>
            </asp:DropDownList>
            <asp:RequiredFieldValidator ID="RQRole" runat="server" ControlToValidate="ddlRole" ErrorMessage="Role is required" ForeColor="Red" /></p>
        <p>City: <asp:DropDownList ID="ddlCity" runat="server" DataSourceID="sdsCities" DataTextField="c_name" DataValueField="c_id" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ControlToValidate="ddlCity" ErrorMessage="City is required" ForeColor="Red" /></p>
        <asp:SqlDataSource ID="sdsCities" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
            SelectCommand="SELECT c_id, c_name FROM cities ORDER BY c_id" />
        <p>Password: <asp:TextBox ID="txtPass" runat="server" TextMode="Password" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="txtPass" ErrorMessage="Password is required" ForeColor="Red" /></p>
        <p>Confirm password: <asp:TextBox ID="txtConfPass" runat="server" TextMode="Password" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtConfPass" ErrorMessage="Confirm the password" ForeColor="Red" />
            <asp:CompareValidator ID="CompareValidator1" runat="server" ControlToValidate="txtConfPass" ControlToCompare="txtPass" ErrorMessage="Passwords differ" ForeColor="Red" /></p>
        <asp:LinkButton ID="LinkButtonCancel" runat="server" Text="Cancel" CausesValidation="false" />
        <asp:LinkButton ID="btnAdd" runat="server" Text="Add" />
        <asp:HiddenField ID="txtEnPass" runat="server" />
    </asp:Panel>
    <asp:SqlDataSource ID="sdsUsers" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT sysUser_id, f_name, l_name, phone, email, active FROM users WHERE role = 'admin' AND deleted = 0"
        InsertCommand="INSERT INTO users (f_name, l_name, phone, email, active, role, city, user_pass, deleted) VALUES (@f_name, @l_name, @phone, @email, @active, @role, @city, @user_pass, 0)">
        <InsertParameters>
            <asp:ControlParameter Name="f_name" ControlID="txtFname" PropertyName="Text" />
            <asp:ControlParameter Name="l_name" ControlID="txtLname" PropertyName="Text" />
            <asp:ControlParameter Name="phone" ControlID="txtPhone" PropertyName="Text" />
            <asp:ControlParameter Name="email" ControlID="txtEmail" PropertyName="Text" ConvertEmptyStringToNull="false" />
            <asp:ControlParameter Name="active" ControlID="CheckBoxActive" PropertyName="Checked" Type="Int32" />
            <asp:ControlParameter Name="role" ControlID="ddlRole" PropertyName="SelectedValue" />
            <asp:ControlParameter Name="city" ControlID="ddlCity" PropertyName="SelectedValue" />
            <asp:ControlParameter Name="user_pass" ControlID="txtEnPass" PropertyName="Value" />
        </InsertParameters>
    </asp:SqlDataSource>
    <asp:SqlDataSource ID="sqldsSetDeleted" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        UpdateCommand="UPDATE users SET deleted = 1 WHERE sysUser_id = @sysUser_id">
        <UpdateParameters>
            <asp:Parameter Name="sysUser_id" />
        </UpdateParameters>
    </asp:SqlDataSource>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="sdsUsers" AutoGenerateColumns="false">
        <Columns>
            <asp:BoundField DataField="sysUser_id" HeaderText="Id" />
            <asp:BoundField DataField="f_name" HeaderText="First name" />
            <asp:BoundField DataField="l_name" HeaderText="Last name" />
            <asp:BoundField DataField="phone" HeaderText="Phone" />
            <asp:BoundField DataField="email" HeaderText="Email" />
            <asp:BoundField DataField="active" HeaderText="Active" />
            <asp:TemplateField>
                <ItemTemplate>
                    <asp:LinkButton ID="LinkButton2" runat="server" Text="Delete" CausesValidation="false" OnClick="LinkButton2_Click" CommandArgument='<%# Eval("sysUser_id") %>' />
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
