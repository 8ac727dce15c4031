''' <summary>
''' The main window: opens the encryption or the decryption wizard and hides itself until the
''' wizard's Back or Cancel shows it again.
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
End Class
