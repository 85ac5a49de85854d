<%@ Page Title="Details" MasterPageFile="~/public.Master" AutoEventWireup="false" CodeBehind="Details.aspx.vb" Inherits="Allevel.MoreDetails" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2><asp:Label ID="lblType" runat="server" /></h2>
    <asp:Image ID="ImageShow" runat="server" Width="200" />
    <p><asp:Label ID="labelDetails" runat="server" /></p>
</asp:Content>
