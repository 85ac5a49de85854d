Imports System.Data
Imports System.Web.UI
Imports System

Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports System.IO

Public Class admins
    Inherits System.Web.UI.Page


    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click

        ' The encrypted confirm-password text is stored in txtEnPass before Insert, so any insert
        ' parameter bound to that control receives the ciphertext.
        txtEnPass.Value = Encrypt(txtConfPass.Text)
        Try

            sdsUsers.Insert()

            Response.Write("<script>alert('User Created Successfully');</script>")
            Response.Redirect("admins.aspx")
        Catch ex As Exception
            Response.Write("<script>alert('Error Occured Please Contact admin');</script>")
        End Try
    End Sub

    ''' <summary>
    ''' Derives key and IV from a fixed passphrase and salt, so the same input always yields the
    ''' same Base64 output.
    ''' </summary>
    Private Function Encrypt(clearText As String) As String

        Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"
        ' UTF-16 encoding: a 5-character password becomes 10 bytes, padded by AES to 16, giving 24
        ' Base64 characters.
        Dim clearBytes As Byte() = Encoding.Unicode.GetBytes(clearText)

        Using encryptor As Aes = Aes.Create()

            Dim pdb As New Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0, &H0, _
         &H0, &H0, &H0, &H0, &H0, &H0, _
         &H0, &H0})

            encryptor.Key = pdb.GetBytes(32)

            ' The second call continues the derived stream, so the IV is the 16 bytes after the
            ' key; reordering the calls changes both.
            encryptor.IV = pdb.GetBytes(16)

            Using ms As New MemoryStream()

                Using cs As New CryptoStream(ms, encryptor.CreateEncryptor(), CryptoStreamMode.Write)

                    cs.Write(clearBytes, 0, clearBytes.Length)

                    cs.Close()

                End Using

                clearText = Convert.ToBase64String(ms.ToArray())

            End Using
        End Using

        Return clearText

    End Function

    Protected Sub LinkButton4_Click(sender As Object, e As EventArgs) Handles LinkButton4.Click
        PanelInsert.Visible = True
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs on every request, so the panel stays hidden unless LinkButton4_Click, which runs
        ' after Load, shows it.
        PanelInsert.Visible = False
    End Sub

    Protected Sub LinkButton2_Click(sender As Object, e As EventArgs)
        ' Uses the clicked button's CommandArgument as sysUser_id.
        sqldsSetDeleted.UpdateParameters("sysUser_id").DefaultValue = CType(sender, LinkButton).CommandArgument
        sqldsSetDeleted.Update()
        GridView1.DataBind()
    End Sub
End Class
