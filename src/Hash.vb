' On a button click, computes the SHA-1 digest of the plain-text box and shows it as Base64 in the
' output box.
Imports System
Imports System.Text
Imports System.Security.Cryptography
Public Class Hash

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim EntryUn As New System.Text.UnicodeEncoding
        Dim ByteHashE As Byte()
        ' UnicodeEncoding produces UTF-16 bytes, so the digest differs from one taken over UTF-8
        ' bytes of the same text.
        Dim ByteNonCodeE As Byte() = EntryUn.GetBytes(Textnoncrypte.Text)

        Dim ReturnValue As String
        Dim TextCodeSSEntry As New System.Security.Cryptography.SHA1CryptoServiceProvider


        ByteHashE = TextCodeSSEntry.ComputeHash(ByteNonCodeE)
        ReturnValue = Convert.ToBase64String(ByteHashE)

        textcrypte.Text = ReturnValue
        Exit Sub
    End Sub


End Class
