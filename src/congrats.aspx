<%@ Page Title="Thank you" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="congrats.aspx.vb" Inherits="Allevel.congrats" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Thank you</h2>
    <p>Your place is registered. It can be found by its phone number once an admin approves it.</p>
</asp:Content>
