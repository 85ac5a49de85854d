<%@ Page Title="Home" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="Home.aspx.vb" Inherits="Allevel.Home" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Register your place once, get your deliveries to the right door</h2>
    <p>Register your location with your phone number; once an admin approves it, anyone signed in can find it by that number.</p>
    <ul>
        <li><a href="Details.aspx?type=1">Admins</a></li>
        <li><a href="Details.aspx?type=2">Suppliers</a></li>
        <li><a href="Details.aspx?type=3">Users</a></li>
    </ul>
</asp:Content>
