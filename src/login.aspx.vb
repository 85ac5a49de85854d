''' <summary>
''' Checks a phone number and password against user rows from a data source, comparing the password
''' in encrypted form. On a match it stores the user's details in Session and redirects by role. The
''' site.2 master page later reads these Session values to admit admins.
''' </summary>
Public Class login
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Cleared on each request so a message shows only for the post that set it.
        lableUserNotFound.Text = ""

    End Sub

    Protected Sub linkLogin_Click(sender As Object, e As EventArgs) Handles linkLogin.Click

        Dim ResultView As DataView
        ResultView = sdsChangePass.Select(DataSourceSelectArguments.Empty)
        Dim PhoneStr As String = textPhone.Text
        Dim PassStr As String = Encrypt(textPass.Text)

        Dim rec As DataRowView

        ' Each non-matching row overwrites the label with the failure text, while a match either
        ' exits the loop or leaves the page through a redirect.
        For Each rec In ResultView

            Dim recPhone = CStr(rec("phone"))

            If rec("user_pass") = PassStr And recPhone = Trim(PhoneStr) Then

                If rec("active") = "1" Then

                    Session("u_id") = rec("sysUser_id")
                    Session("u_name") = rec("f_name") + " " + rec("l_name")
                    Session("u_role") = rec("role")
                    Session("u_phone") = rec("phone")
                    Session("u_email") = rec("email")
                    Session("u_city") = rec("city")
                    ' The admin master page admits a request only when both this marker and the
                    ' admin role are in Session.
                    Session("loginSesion") = "868868"

                    If (Session("u_role") = "admin") Then

                        Response.Redirect("default.aspx")

                    ElseIf (Session("u_role") = "user") Then

                        Response.Redirect("search.aspx")

                    End If

                Else
                    lableUserNotFound.Text = "user is not active"

                End If

                ' Reached only for an inactive user or a role that is neither admin nor user,
                ' because Redirect ends the response.
                Exit For

            Else
                lableUserNotFound.Text = "Login Failed wrong phone or password "
            End If

        Next

    End Sub

    ''' <summary>
    ''' Derives a 32-byte AES key and 16-byte IV from a fixed password and salt, so the same input
    ''' always gives the same Base64 text that can be compared with user_pass. For example, "ab"
    ''' becomes 4 UTF-16 bytes, then one 16-byte padded block, then 24 Base64 characters.
    ''' </summary>
    Private Function Encrypt(clearText As String) As String
        Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim clearBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(clearText)
        Using encryptor As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
            Dim pdb As System.Security.Cryptography.Rfc2898DeriveBytes = New System.Security.Cryptography.Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0, &H0, &H0,
         &H0, &H0, &H0, &H0, &H0, &H0,
         &H0})
            encryptor.Key = pdb.GetBytes(32)
            encryptor.IV = pdb.GetBytes(16)
            Using ms As System.IO.MemoryStream = New System.IO.MemoryStream()
                Using cs As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(ms, encryptor.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
                    cs.Write(clearBytes, 0, clearBytes.Length)
                    ' Closing flushes the final padded block into ms before ToArray reads it.
                    cs.Close()
                End Using

                clearText = Convert.ToBase64String(ms.ToArray())
            End Using
        End Using
        Return clearText
    End Function

End Class
