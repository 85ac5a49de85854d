' Builds a QR code for a fixed string on each load. It renders the code as a PNG and adds it to
' form1 as a base64 data-URI image.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Web
Imports System.IO
Imports QRCoder
Imports System.Web.UI.WebControls

Public Class qrCode
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim qrCodeData = "sdas"

        Dim qrCodeGenerator = New QRCodeGenerator()
        ' ECC level Q lets the code still be read with part of it damaged.
        Dim qrCodeResult = New QRCoder.QRCode(qrCodeGenerator.CreateQrCode(qrCodeData, QRCodeGenerator.ECCLevel.Q))
        Dim img As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
        img.Height = 150
        img.Width = 150
        ' GetGraphic(20) draws each module 20 pixels wide, and the 150×150 size set above scales
        ' that on display.
        Using m As Bitmap = qrCodeResult.GetGraphic(20)
            Using ms As New MemoryStream()
                m.Save(ms, ImageFormat.Png)
                Dim byteImage = ms.ToArray()
                ' Putting the image inline avoids a second request for it.
                img.ImageUrl = "data:image/png;base64," + Convert.ToBase64String(byteImage)
            End Using
        End Using
        form1.Controls.Add(img)
    End Sub

End Class
