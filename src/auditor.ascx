<%@ Control AutoEventWireup="false" CodeBehind="auditor.ascx.vb" Inherits="Allevel.auditor" %>
