<%@ Application CodeBehind="Global.asax.vb" Inherits="Allevel.Global_asax" %>
