' Serves a place search page only to sessions holding the expected login marker and the user role,
' and sends everyone else to the login page. A button click records the keyword, queries the
' search data source, and either shows a no-result panel or fills detail labels from the rows
' found. For each row it also builds a QR code that points to a map search for that row's
' coordinates and adds it to the page as an inline PNG image. Page_Load hides the result panels on
' every request, and the click handler, which runs after it, turns the needed panels back on.
Imports System
Imports System.IO
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports QRCoder
Imports System.Drawing
Imports System.Drawing.Imaging

Public Class search
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not (Session("loginSesion") = "868868" And Session("u_role") = "user") Then
            Response.Redirect("login.aspx")

        End If

        PanelNoResult.Visible = False
        PanelReultDetails.Visible = False

    End Sub

    Protected Sub bSearch_Click(sender As Object, e As EventArgs) Handles bSearch.Click

        If IsPostBack Then

            fSearchKeyword.Value = tSearch.Text
            ' Any failure while logging is swallowed, so the search still runs.
            Try
                'log the search
                sdsSearchLog.Insert()
            Catch ex As Exception

            End Try


            Dim dvPlaces As System.Data.DataView = SqlDataSourceSearch.Select(DataSourceSelectArguments.Empty)


            If (dvPlaces.Count < 1) Then

                PanelNoResult.Visible = True
                PanelMap.Visible = False
                PanelReultDetails.Visible = False
                PanelResultFound.Visible = False


            Else

                PanelResultFound.Visible = True
                PanelReultDetails.Visible = True

                ' Each row overwrites the same labels, so they end up showing the last row, while
                ' every row adds its own QR image.
                For Each drvPlace As DataRowView In dvPlaces

                    'assign values
                    LabelId.Text = drvPlace.Item("p_id")

                    LabelLat.Text = Server.HtmlEncode(drvPlace.Item("p_latitude"))
                    LabelLong.Text = Server.HtmlEncode(drvPlace.Item("p_longitude"))
                    LabelType.Text = drvPlace.Item("p_type")
                    LabelCity.Text = drvPlace.Item("c_name")
                    LabelName.Text = Server.HtmlEncode(drvPlace.Item("p_name"))
                    LabelPhone.Text = Server.HtmlEncode(drvPlace.Item("p_phoneNumber"))
                    LabelDescription.Text = Server.HtmlEncode(drvPlace.Item("description"))

                    ' qrcoder 
                    Dim coordinate As String = "https://www.google.com/maps/search/?api=1&query=" + LabelLat.Text + "," + LabelLong.Text

                    Dim qr As QRCodeGenerator = New QRCodeGenerator()
                    Dim qrCodeResult As QRCoder.QRCode = New QRCoder.QRCode(qr.CreateQrCode(coordinate, QRCodeGenerator.ECCLevel.Q))
                    Dim imgBarCode As System.Web.UI.WebControls.Image = New System.Web.UI.WebControls.Image()
                    imgBarCode.Height = 200
                    imgBarCode.Width = 200
                    ' The scale of 20 sets the pixels drawn per QR module, and the image control
                    ' then displays the result at 200 by 200.
                    Using bitMap As Bitmap = qrCodeResult.GetGraphic(20)
                        Using ms As MemoryStream = New MemoryStream()
                            bitMap.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                            Dim byteImage As Byte() = ms.ToArray()
                            ' The PNG bytes are embedded as a base64 data URI, so the browser
                            ' needs no separate image request.
                            imgBarCode.ImageUrl = "data:image/png;base64," + Convert.ToBase64String(byteImage)
                        End Using

                        plBarCode.Controls.Add(imgBarCode)

                    End Using

                Next
                PanelMap.Visible = True

            End If
        End If

    End Sub


End Class
