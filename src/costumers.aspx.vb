Imports System
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports System.Data.SqlClient

Public Class costumers
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Encrypts the confirmation password and puts the result in the hidden field before the
        ' insert runs.
        txtEnPass.Value = Encrypt(txtConfPass.Text)

        Try

            sdsUsers.Insert()
            Response.Write("<script>alert('User Created Successfully');</script>")
            ' Redirect to refresh the page after the insert
            Response.Redirect("costumers.aspx")
        Catch ex As Exception

            ' Any exception in the block lands here and shows only a generic message; the
            ' exception itself is not logged.
            Response.Write("<script>alert('Error Occured Please Contact admin');</script>")

        End Try

    End Sub

    Private Function Encrypt(ByVal clearText As String) As String
        Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
        ' The text becomes UTF-16 bytes, two per character, so a 3-character password becomes 6
        ' bytes.
        Dim clearBytes As Byte() = Encoding.Unicode.GetBytes(clearText)
        Using encryptor As Aes = Aes.Create()
            Dim pdb As New Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0})
            ' Successive GetBytes calls continue one derived stream: the first 32 bytes form a
            ' 256-bit AES key and the next 16 form the IV, so the same pair comes out on every
            ' call.
            encryptor.Key = pdb.GetBytes(32)
            encryptor.IV = pdb.GetBytes(16)
            Using ms As New MemoryStream()
                Using cs As New CryptoStream(ms, encryptor.CreateEncryptor(), CryptoStreamMode.Write)
                    cs.Write(clearBytes, 0, clearBytes.Length)
                    ' Closing flushes the padded final block; 6 input bytes give one 16-byte
                    ' block, which Base64 turns into 24 characters.
                    cs.Close()
                End Using
                clearText = Convert.ToBase64String(ms.ToArray())
            End Using
        End Using
        Return clearText
    End Function

    Protected Sub LinkButton4_Click(sender As Object, e As EventArgs) Handles LinkButton4.Click
        ' Shows the insert form; the cancel handler hides it again.
        PanelInsert.Visible = True
    End Sub

    Protected Sub LinkButtonCancel_Click(sender As Object, e As EventArgs) Handles LinkButtonCancel.Click
        PanelInsert.Visible = False
    End Sub
End Class
