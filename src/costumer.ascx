<%@ Control AutoEventWireup="false" CodeBehind="costumer.ascx.vb" Inherits="Allevel.costumer" %>
<a href="search.aspx">Search</a>
