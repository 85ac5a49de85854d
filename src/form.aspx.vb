Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Web.Mail
Imports System.Web.Services
Imports System.Net
Imports System.Security.Cryptography

Public Class form
    Inherits System.Web.UI.Page

    ''The ReCaptcha key and secret
    Protected Shared ReCaptcha_Key As String = "YOUR_RECAPTCHA_SITE_KEY"
    Protected Shared ReCaptcha_Secret As String = "YOUR_RECAPTCHA_SECRET"
    ''' <summary>
    ''' VerifyCaptcha appends "api/siteverify" directly to this value, so the setting must end with
    ''' a slash.
    ''' </summary>
    Protected Shared ReCaptcha_Url As String = ConfigurationManager.AppSettings("ReCaptcha_Url")

    ''' <summary>
    ''' Being Shared and marked WebMethod, this can be called from client script as a page method as
    ''' well as from btnAdd_Click.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function VerifyCaptcha(response As String) As String
        ' Both values are URL-escaped, and a Nothing response is sent as an empty string.
        Dim url As String = ReCaptcha_Url + "api/siteverify?secret=" + Uri.EscapeDataString(ReCaptcha_Secret) + "&response=" + Uri.EscapeDataString(If(response, ""))
        ' The raw JSON reply is returned unparsed, and btnAdd_Click reads its "success" field.
        Return (New WebClient).DownloadString(url)
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Unless the page is opened with edit=yes, the stored coordinates are cleared on every
        ' load, including postbacks.
        If Not Request.QueryString("edit") = "yes" Then
            Session("long") = ""
            Session("lat") = ""
        End If
        ' Empty coordinate boxes are refilled from session, which only holds values in edit mode.
        If txtLogitude.Text = "" And txtLatitude.Text = "" Then
            txtLogitude.Text = Session("long")
            txtLatitude.Text = Session("lat")
        End If
        If Not IsPostBack Then
            ' In edit mode, the fields btnAdd_Click saved before redirecting to approval.aspx are
            ' restored on first load.
            If Session("lat") <> "" And Session("long") <> "" Then
                txtLogitude.Text = Session("long")
                txtLatitude.Text = Session("lat")
                ddlType.SelectedValue = Session("typ")
                txtPhone.Text = Session("phn")
                ddlCity.SelectedValue = Session("cty")
                txtName.Text = Session("nme")
                txtDescription.Text = Session("desc")
            End If
        End If


    End Sub

    Protected Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' AndAlso stops at the first False, so the siteverify request is only sent once the
        ' validators pass.
        If Page.IsPostBack AndAlso Page.IsValid AndAlso New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(VerifyCaptcha(txtCaptcha.Text))("success") Then
            ' The coordinates are saved before the checks below, so they stay in session even when
            ' a check fails.
            Session("lat") = txtLatitude.Text
            Session("long") = txtLogitude.Text

            Dim dvPhone As DataView
            dvPhone = sdsCheckPhone.Select(DataSourceSelectArguments.Empty)
            For Each drvPhone As DataRowView In dvPhone
            Next
            ' Any row returned by sdsCheckPhone counts as the number being taken, and nothing else
            ' is stored.
            If dvPhone.Count > 0 Then
                lblPhoneFeedback.Text = "phone number already used"
            Else
                If txtLogitude.Text = "" Or txtLatitude.Text = "" Then
                    lblLocationFeedback.Text = "<div class='alert alert-danger'><strong>Location Required </strong> Please select your location on the map</div>"
                Else
                    Try
                        Session("typ") = ddlType.SelectedValue
                        Session("phn") = txtPhone.Text
                        Session("cty") = ddlCity.SelectedValue
                        Session("nme") = txtName.Text
                        Session("desc") = txtDescription.Text

                        ' Redirect ends the response by raising ThreadAbortException, which is
                        ' raised again after the Catch, so the redirect still takes place.
                        Response.Redirect("approval.aspx")
                    Catch ex As Exception

                    End Try
                End If
            End If

        End If
    End Sub
End Class
