<%@ Page AutoEventWireup="false" CodeBehind="qrCode.aspx.vb" Inherits="Allevel.qrCode" %>

<!DOCTYPE html>
<html>
<head runat="server">
    <title>QR code</title>
</head>
<body>
    <form id="form1" runat="server">
    </form>
</body>
</html>
