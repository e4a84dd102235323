Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class Form1
    ' One folder per team below data_dir; subdir is the chosen team's folder, e.g. "team1/".
    Public data_dir As String = Application.StartupPath + "/data/"
    Public subdir As String = ""
    Public password As String = ""

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        subdir = TextBox1.Text + "/"
        see_comments.ShowDialog()
        see_comments.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        set_pass()
    End Sub

    Public Sub md(ByVal path As String)
        Directory.CreateDirectory(path)
    End Sub

    Public Sub set_pass()
        password = InputBox("Enter the password:", "Set Password")
    End Sub

    ' AES keyed from the password's SHA-256 hash; the random IV goes in front of the cipher text,
    ' and both are written as one Base64 line.
    Private Function cipher() As Aes
        cipher = Aes.Create()
        cipher.Key = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(password))
    End Function

    Public Function SymmetricEncryption(ByVal text As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(text)
        Using aes As Aes = cipher()
            Return Convert.ToBase64String(aes.IV.Concat(aes.CreateEncryptor().TransformFinalBlock(data, 0, data.Length)).ToArray())
        End Using
    End Function

    Public Function SymmetricDecryption(ByVal text As String) As String
        Dim data As Byte() = Convert.FromBase64String(text)
        Using aes As Aes = cipher()
            aes.IV = data.Take(16).ToArray()
            Try
                Return Encoding.UTF8.GetString(aes.CreateDecryptor().TransformFinalBlock(data, 16, data.Length - 16))
            Catch ex As CryptographicException
                Return "(cannot be read with this password)"
            End Try
        End Using
    End Function
End Class
