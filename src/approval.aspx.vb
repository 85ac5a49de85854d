Imports System.Security.Cryptography

Public Class approval
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With approved=yes in the query string, the confirmation panel is shown with the
        ' generated code, and the edit and generate links are hidden; otherwise only the generate
        ' link is shown.
        If Request.QueryString("approved") = "yes" Then

            PanleInsertConfirmation.Visible = True
            Lable_conf_message.Text = Session("verfCode")
            linkbtoonEdit.Visible = False
            LinkButtonShowFormHideConfirm.Visible = False

        Else
            LinkButtonShowFormHideConfirm.Visible = True
        End If

        ' An empty latitude means no form data is in session, as after congrats.aspx clears it, so
        ' the user is sent back to the form.
        If Session("lat") = "" Then
            Response.Redirect("form.aspx")
        End If

        LabelLat.Text = Session("lat")
        LabelLong.Text = Session("long")
        LabelType.Text = Session("typ")
        LabelPhone.Text = Session("phn")
        LabelCity.Text = Session("cty")

        ' The session holds a numeric city code; codes 1 to 5 are replaced by names, and any other
        ' value stays shown as stored.
        If Session("cty") = 1 Then
            LabelCity.Text = "Sulaymanyah"

        ElseIf Session("cty") = 2 Then
            LabelCity.Text = "Erbil"
        ElseIf Session("cty") = 3 Then
            LabelCity.Text = "Duhok"

        ElseIf Session("cty") = 4 Then
            LabelCity.Text = "Halabja"
        ElseIf Session("cty") = 5 Then
            LabelCity.Text = "Kirkuk"

        End If

        LabelName.Text = Session("nme")
        LabelDescription.Text = Session("desc")

    End Sub

    Protected Sub buttonConfirm_Click(sender As Object, e As EventArgs) Handles buttonConfirm.Click

        panelWrongPassword.Visible = False
        ' The insert runs only when the page validators pass and the typed text equals the code
        ' stored by LinkButtonShowFormHideConfirm_Click.
        If Page.IsValid AndAlso textBox_confirmation.Text.Equals(Session("verfCode")) Then
            Try


                sdsPlaces.Insert()
                Response.Redirect("congrats.aspx")


            Catch ex As Exception
                Response.Write("<script>alert('Error Occured Please Contact admin');</script>")
            End Try

        Else

            panelWrongPassword.Visible = True

        End If
    End Sub

    Protected Sub linkbtoonEdit_Click(sender As Object, e As EventArgs) Handles linkbtoonEdit.Click
        Response.Redirect("form.aspx?edit=yes")
    End Sub

    ''' <summary>
    ''' Returns a value from 0 to maxValue - 1 by reading four random bytes as an unsigned integer
    ''' and taking it modulo maxValue; with maxValue 20 and bytes that read as 45, the result is 5.
    ''' A maxValue of zero raises a division error.
    ''' </summary>
    Private Shared Function SecureNext(ByVal maxValue As Integer) As Integer
        Dim buffer(3) As Byte
        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(buffer)
        End Using
        Return CInt(BitConverter.ToUInt32(buffer, 0) Mod CUInt(maxValue))
    End Function

    Protected Sub LinkButtonShowFormHideConfirm_Click(sender As Object, e As EventArgs) Handles LinkButtonShowFormHideConfirm.Click

        Dim values As String = "1234567890"

        ' Doubling the digit string gives 20 characters, so each digit can be reached from two
        ' indexes.
        Dim passwordString As String = values
        passwordString += values

        Dim len = 6

        Dim otp As String = String.Empty
        For i As Integer = 0 To len - 1


            Dim str As String = String.Empty

            Dim n As Integer = SecureNext(passwordString.Length)
            str = passwordString(n)

            ' Draws again until the digit is not already in the code, so all six digits differ; if
            ' otp is "4" and index 13 (a "4") is drawn, the loop draws again.
            Do While otp.IndexOf(str) <> -1
                n = SecureNext(passwordString.Length)
                str = passwordString(n)
            Loop
            otp += str

        Next
        ' The code stays in session for the approved=yes view to display and for
        ' buttonConfirm_Click to compare against.
        Session("verfCode") = otp

        Response.Redirect("approval.aspx?approved=yes")


    End Sub
End Class
