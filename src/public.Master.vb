' Code-behind for the public master page; its load handler does nothing.
Imports System.Web.UI

Public Class _public
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

End Class
