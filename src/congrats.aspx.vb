''' <summary>
''' Clears each place-related session value on load, so approval.aspx redirects to form.aspx if it
''' is opened again.
''' </summary>
Public Class congrats
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Session("lat") = ""
        Session("long") = ""
        Session("typ") = ""
        Session("phn") = ""
        Session("cty") = ""
        Session("nme") = ""
        Session("desc") = ""


    End Sub

End Class
