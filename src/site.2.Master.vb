''' <summary>
''' Limits every page using this master to signed-in admins, sending other visitors to login.aspx,
''' and shows the signed-in user's name. Logout blanks the Session values set at login so the check
''' fails on later requests.
''' </summary>
Public Class masterPage
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session("u_role") = "admin" And Session("loginSesion") = "868868" Then

            LablabelName.Text = Session("u_name")
        Else
            Response.Redirect("login.aspx")
        End If

    End Sub

    Protected Sub lnkLogout_Click(sender As Object, e As EventArgs) Handles lnkLogout.Click

        Session("u_id") = ""
        Session("u_name") = ""
        Session("u_role") = ""
        Session("u_phone") = ""
        Session("u_email") = ""
        Session("u_city") = ""
        Session("loginSesion") = ""

        Response.Redirect("login.aspx")

    End Sub
End Class
