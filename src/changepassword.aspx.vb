Imports System.IO
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Web.UI

Public Class changepassword
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load 
        ' Without a uid, the user is redirected to costumers.aspx. Otherwise the label shows the
        ' decrypted stored password from each returned row in turn, so the last row's value
        ' remains.
        If Request.QueryString("uid") <> "" Then
            Dim dvPass As DataView = sdsChangePass.Select(DataSourceSelectArguments.Empty)
                For Each drv As DataRowView In dvPass
                  LblOldPass.Text = Decrypt(drv("user_pass"))
                Next
        Else
            Response.Redirect("costumers.aspx")
        End If
    End Sub

    ''' <summary>
    ''' Reverses Encrypt: spaces become plus signs before Base64 decoding, then the bytes are
    ''' AES-decrypted and read as UTF-16 text. Bad Base64 or a mismatched key throws, and nothing
    ''' here catches it.
    ''' </summary>
    Private Function Decrypt(ByVal cipherText As String) As String

        Dim passPhrase As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim saltValue As Byte() = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}

        cipherText = cipherText.Replace(" ", "+")
        Dim cipherBytes = Convert.FromBase64String(cipherText)

        Using encryptor As Aes = Aes.Create()
            ' Key and IV come from one derivation, taken in order: the first 32 bytes are the key
            ' and the next 16 the IV. Encrypt must draw them in the same order, with the same
            ' phrase and salt.
            Dim pdb = New Rfc2898DeriveBytes(passPhrase, saltValue)
            encryptor.Key = pdb.GetBytes(32)
            encryptor.IV = pdb.GetBytes(16)
            Using ms = New MemoryStream()
                Using crypto = New CryptoStream(ms, encryptor.CreateDecryptor(), CryptoStreamMode.Write)
                    crypto.Write(cipherBytes, 0, cipherBytes.Length)
                    ' Closing flushes the final padded block into ms; ToArray still works after
                    ' the MemoryStream is closed with it.
                    crypto.Close()
                End Using
                cipherText = Text.Encoding.Unicode.GetString(ms.ToArray())
            End Using
        End Using

        Return cipherText
    End Function

    Private Function Encrypt(ByVal clearText As String) As String

        Dim passPhrase As String = "ENCRYPTION_KEY_PLACEHOLDER"
        Dim saltValue As Byte() = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}

        ' UTF-16 encoding here matches the Unicode decoding in Decrypt.
        Dim bytes = System.Text.Encoding.Unicode.GetBytes(clearText)

        Using encryptor As Aes = Aes.Create()
            Dim pdb = New Rfc2898DeriveBytes(passPhrase, saltValue)
            encryptor.Key = pdb.GetBytes(32)
            encryptor.IV = pdb.GetBytes(16)
            Using ms = New MemoryStream()
                Using crypto = New CryptoStream(ms, encryptor.CreateEncryptor(), CryptoStreamMode.Write)
                    crypto.Write(bytes, 0, bytes.Length)
                    crypto.Close()
                End Using
                clearText = Convert.ToBase64String(ms.ToArray())
            End Using
        End Using

        Return clearText
    End Function

    Protected Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            ' The encrypted new password is written into txtEnPass before sdsChangePass.Update
            ' runs.
            txtEnPass.Value = Encrypt(txtConfPass.Text)
            sdsChangePass.Update()
            Response.Redirect("costumers.aspx")
        Catch ex As Exception
            Response.Write("<script>alert('Error Occured ! Contact Admin');</script>")
        End Try
    End Sub
End Class
