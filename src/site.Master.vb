''' <summary>
''' Front-end master whose logout blanks the login Session values and returns to home.aspx.
''' </summary>
Public Class frontEnd
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub LnkLogout_Click(sender As Object, e As EventArgs) Handles LnkLogout.Click

        Session("u_id") = ""
        Session("u_name") = ""
        Session("u_role") = ""
        Session("u_phone") = ""
        Session("u_email") = ""
        Session("u_city") = ""
        ' Blanking this marker alone is enough to make the admin master's check fail on later
        ' requests.
        Session("loginSesion") = ""

        Response.Redirect("home.aspx")

    End Sub
End Class
