<%@ Page Title="About" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="About.aspx.vb" Inherits="Allevel.About" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>About</h2>
    <p>Places are registered by their owners, approved by admins and looked up by phone number.</p>
</asp:Content>
