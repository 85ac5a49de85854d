''' <summary>
''' Shows a description of one of three account types chosen by the "type" query string value,
''' filling the heading label, description text and image on the page. Any other value, including a
''' missing parameter, sends the browser to home.aspx instead.
''' </summary>
Public Class MoreDetails
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim typeId As String

        typeId = Request.QueryString("type")


        ' The outer check decides between showing content and redirecting, so the inner branches
        ' only ever see "1", "2" or "3".
        If typeId = "1" Or typeId = "2" Or typeId = "3" Then
            If typeId = "1" Then

                lblType.Text = "Admins"
                labelDetails.Text = "First Type is Admins: Admins are those who are controlling EZreach smart delivery system, and they are observing and monitoring the system 24/7."
                ImageShow.ImageUrl = "assetsFrontEnd/images/admins.png"

            ElseIf typeId = "2" Then

                lblType.Text = "Suppliers"
                ImageShow.ImageUrl = "assetsFrontEnd/images/Suppliers.png"
                labelDetails.Text = "Second Type is Clients: Clients are shop owners who subscribe EZreach smart delivery system in order to deliver the packages to the required location on EZreach map depending on user demands. "

            ElseIf typeId = "3" Then

                lblType.Text = "Users"
                ImageShow.ImageUrl = "assetsFrontEnd/images/Users.png"
                labelDetails.Text = "Third Type is Users: Users are those who register their location on EZreach smart delivery system by using their phone number so that they get their delivery to the right place based on entered location."

            End If

        Else
            ' Redirect ends the current response, so none of the controls are filled for an
            ' unknown type.
            Response.Redirect("home.aspx")

        End If

    End Sub

End Class
