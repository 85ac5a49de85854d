<%@ Control AutoEventWireup="false" CodeBehind="admin.ascx.vb" Inherits="Allevel.admin" %>
<nav>
    <a href="default.aspx">Dashboard</a> |
    <a href="admins.aspx">Admins</a> |
    <a href="costumers.aspx">Customers</a> |
    <a href="pendingPlaces.aspx">Pending places</a> |
    <a href="places.aspx">Places</a>
</nav>
