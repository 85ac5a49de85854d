<%@ Page Title="Contact" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="Contact.aspx.vb" Inherits="Allevel.Contact" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Contact</h2>
    <p>Questions about a registered place go to the site's admins.</p>
</asp:Content>
