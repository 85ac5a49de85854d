' Shows one place for review and lets it be approved. On load, the page reads rows from
' SqlDataSourceSearch and copies their fields into labels, HTML-encoding each value. It sends the
' user back to places.aspx when the query string has no id or the search returns no rows. The
' approve command runs the update on sdsApprove and then goes to pendingPlaces.aspx. If the update
' fails, the page shows an alert instead.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class ReviewAndApprove
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing id gives Nothing, and in VB Nothing = "" is True, so both an absent and an
        ' empty id redirect.
        If Request.QueryString("id") = "" Then
            Response.Redirect("places.aspx")
        End If
        Dim dv As DataView = SqlDataSourceSearch.Select(DataSourceSelectArguments.Empty)
        If dv.Count < 1 Then
            Response.Redirect("places.aspx")
            Exit Sub
        End If
        ' Each row overwrites the same labels, so with several rows the last one is what shows.
        For Each row As DataRowView In dv
            LabelId.Text = Server.HtmlEncode(row("p_id"))
            LabelLat.Text = Server.HtmlEncode(row("p_latitude"))
            LabelLong.Text = Server.HtmlEncode(row("p_longitude"))
            LabelType.Text = Server.HtmlEncode(row("p_type"))
            LabelPhone.Text = Server.HtmlEncode(row("p_phoneNumber"))
            LabelCity.Text = Server.HtmlEncode(row("c_name"))
            LabelName.Text = Server.HtmlEncode(row("p_name"))
            LabelDescription.Text = Server.HtmlEncode(row("description"))
            LabelUser.Text = Server.HtmlEncode(row("SysUser_fkey"))
            LabelApproved.Text = Server.HtmlEncode(row("approved"))
            LabelCreation.Text = Server.HtmlEncode(row("creation_date"))
        Next
    End Sub

    Protected Sub linkApprove_Command(sender As Object, e As CommandEventArgs)
        Try
            sdsApprove.Update()
            Response.Redirect("pendingPlaces.aspx")
        Catch ex As Exception
            ' Any failure, from the update or the redirect, ends here and leaves the user on the
            ' page.
            Response.Write("<script>alert('Error Occured Please Contact admin');</script>")
        End Try
    End Sub
End Class
