Public Class WizardTests
    Implements IDisposable

    Const LongKey As String = "a private key of 28 letters!"

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>Opens the encryption wizard from the main window and goes to its key page.</summary>
    Function OpenEncrypt() As FrmEncrypt
        Forms.Main.Show()
        Click(Forms.Main.btnEncrypt)
        Click(Forms.FrmEncrypt.btnNext)
        Return Forms.FrmEncrypt
    End Function

    Function OpenDecrypt(document As Boolean) As FrmDecrypt
        Forms.Main.Show()
        Click(Forms.Main.btnDecrypt)
        Dim wizard = Forms.FrmDecrypt
        Dim mode = If(document, wizard.ROpt2, wizard.ROpt1)
        mode.Checked = True
        Click(wizard.btnNext)
        Return wizard
    End Function

    Function EncryptText(key As String, text As String) As String
        Dim wizard = OpenEncrypt()
        wizard.txtPassword1.Text = key
        wizard.txtPassword2.Text = key
        Assert.Empty(Click(wizard.btnNext))
        wizard.txtText.Text = text
        Click(wizard.btnEncrypt)
        Return wizard.RTBOutput.Text
    End Function

    Function DecryptText(key As String, cipher As String) As List(Of String)
        Dim wizard = OpenDecrypt(False)
        wizard.txtPassword1.Text = key
        wizard.txtPassword2.Text = key
        Assert.Empty(Click(wizard.btnNext))
        wizard.txtText.Text = cipher
        Return Click(wizard.btnEncrypt)
    End Function

    <Fact>
    Sub TextEncryptedByOneWizardIsDecryptedByTheOther()
        Dim cipher = EncryptText(LongKey, "Hello, World!")
        Assert.Matches("^[ήⱠ◊ⱷ┐§ꜗ└ⱴ┌ὺ□]+$", cipher)
        CloseAll()
        Assert.Empty(DecryptText(LongKey, cipher))
        Assert.Equal("Hello, World!", Forms.FrmDecrypt.RTBOutput.Text)
    End Sub

    <Fact>
    Sub CancelAsksAndYesGoesBackToMain()
        Dim wizard = OpenEncrypt()
        Assert.False(Forms.Main.Visible)
        Assert.Equal({"Are you sure to cancel operations?"}, Click(wizard.btnCancel, False))
        Assert.True(wizard.Visible)
        Click(wizard.btnCancel, True)
        Assert.True(wizard.IsDisposed)
        Assert.True(Forms.Main.Visible)
    End Sub
End Class
