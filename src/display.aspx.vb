Imports System.Web.UI
Imports System.Web.UI.WebControls


Public Class display
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An absent id also redirects, because VB treats Nothing as equal to "" in this
        ' comparison.
        If Request.QueryString("id") = "" Then
            Response.Redirect("places.aspx")
        End If
        'Grabbing data from database
        Dim dvPlaces As DataView
        dvPlaces = SqlDataSourceSearch.Select(DataSourceSelectArguments.Empty)
        ' A query that matches no row sends the visitor back to the list of places.
        If dvPlaces.Count < 1 Then 'Invalid query
            Response.Redirect("places.aspx")
        Else
            ' Each row overwrites the same labels, so if several rows come back, the last one is
            ' shown.
            For Each drvPlace As DataRowView In dvPlaces
                LabelId.Text = drvPlace("p_id")
                ' Latitude, longitude, phone, name and description are HTML-encoded before
                ' display; the other columns are assigned as they come.
                LabelLat.Text = Server.HtmlEncode(drvPlace("p_latitude"))
                LabelLong.Text = Server.HtmlEncode(drvPlace("p_longitude"))
                LabelType.Text = drvPlace("p_type")
                LabelPhone.Text = Server.HtmlEncode(drvPlace("p_phoneNumber"))
                LabelCity.Text = drvPlace("c_name")
                LabelName.Text = Server.HtmlEncode(drvPlace("p_name"))
                LabelDescription.Text = Server.HtmlEncode(drvPlace("description"))
                LabelUser.Text = drvPlace("SysUser_fkey")
                LabelApproved.Text = drvPlace("approved")
                LabelCreation.Text = drvPlace("creation_date")
            Next
        End If
    End Sub

End Class
