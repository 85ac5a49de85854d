<%@ Page Title="Dashboard" MasterPageFile="~/site.2.Master" AutoEventWireup="false" CodeBehind="Default.aspx.vb" Inherits="Allevel._default" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Dashboard</h2>
    <ul>
        <li>Customers: <asp:Repeater ID="Repeater1" runat="server" DataSourceID="sdsNumOfCostumers"><ItemTemplate><span class="num"><%# Eval("num") %></span></ItemTemplate></asp:Repeater></li>
        <li>Places: <asp:Repeater ID="Repeater2" runat="server" DataSourceID="sdsNumOfPlaces"><ItemTemplate><span class="num"><%# Eval("num") %></span></ItemTemplate></asp:Repeater></li>
        <li>Pending places: <asp:Repeater ID="Repeater3" runat="server" DataSourceID="sdsNumOfPendingPlaces"><ItemTemplate><span class="num"><%# Eval("num") %></span></ItemTemplate></asp:Repeater></li>
        <li>Cities: <asp:Repeater ID="Repeater4" runat="server" DataSourceID="sdsNumOfCities"><ItemTemplate><span class="num"><%# Eval("num") %></span></ItemTemplate></asp:Repeater></li>
    </ul>
    <h3>Users</h3>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="sdsUsers" />
    <asp:SqlDataSource ID="sdsNumOfCostumers" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT COUNT(*) AS num FROM users WHERE role = 'user' AND deleted = 0" />
    <asp:SqlDataSource ID="sdsNumOfPlaces" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT COUNT(*) AS num FROM places" />
    <asp:SqlDataSource ID="sdsNumOfPendingPlaces" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT COUNT(*) AS num FROM places WHERE approved = 0" />
    <asp:SqlDataSource ID="sdsNumOfCities" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT COUNT(*) AS num FROM cities" />
    <asp:SqlDataSource ID="sdsUsers" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT u.sysUser_id AS id, u.f_name, u.l_name, u.phone, u.email, u.role, c.c_name AS city, u.active FROM users u LEFT JOIN cities c ON c.c_id = u.city WHERE u.deleted = 0" />
</asp:Content>
