''' <summary>
''' The main window: opens the encryption or the decryption wizard and hides itself until the
''' wizard's Back or Cancel shows it again. It also encrypts or decrypts a whole file in place
''' with TALTAREN_ENCRYPT_DECRYPT.
''' </summary>
Public Class Main
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        FrmEncrypt.Show()
        Me.Hide()
    End Sub

    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        FrmDecrypt.Show()
        Me.Hide()
    End Sub

    Private Sub btnEncryptFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncryptFile.Click
        CryptFile(True)
    End Sub

    Private Sub btnDecryptFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecryptFile.Click
        CryptFile(False)
    End Sub

    ''' <summary>
    ''' Encrypts or decrypts, in place, a file the user chooses, with the key typed in txtKey.
    ''' </summary>
    Private Sub CryptFile(ByVal encrypt As Boolean)
        'The initialization vector is made of the key's first 16 characters.
        If txtKey.Text.Length < 16 Then
            TALTAREN_Crypt.Message("The Key must be at least 16 characters long.", "TALTAREN Crypt - Key too short", "error")
            Exit Sub
        End If
        Dim dialog As New OpenFileDialog()
        dialog.Multiselect = False
        dialog.Title = If(encrypt, "Choose a file to encrypt", "Choose a file to decrypt")
        If dialog.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim key As Byte() = System.Text.Encoding.Unicode.GetBytes(txtKey.Text)
        Try
            If encrypt Then
                TALTAREN_ENCRYPT_DECRYPT.ENCRYPT(dialog.FileName, key)
            Else
                TALTAREN_ENCRYPT_DECRYPT.DECRYPT(dialog.FileName, key)
            End If
        Catch ex As Exception
            'A wrong key fails the decryption before the file is written, so it stays as it was.
            TALTAREN_Crypt.Message(If(encrypt, "Failed to encrypt the file: " & ex.Message, "Invalid Private Key used. Please check your Key."), "TALTAREN Crypt - Operation Failed", "error")
            Exit Sub
        End Try
        TALTAREN_Crypt.Message("Operations completed successfully.", "TALTAREN Crypt", "info")
    End Sub
End Class
