''' <summary>
''' Empty user control; its load handler runs no code.
''' </summary>
Public Class auditor
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
