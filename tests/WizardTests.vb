Public Class WizardTests
    Implements IDisposable

    Const LongKey As String = "a private key of 28 letters!"
    ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        Directory.Delete(Folder, True)
    End Sub

    Function Control(Of T As Control)(wizard As Form, name As String) As T
        Return CType(wizard.Controls.Find(name, True)(0), T)
    End Function

    Function WriteFile(name As String, text As String) As String
        Dim file = Path.Combine(Folder, name)
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>Opens the encryption wizard from the main window and goes to its key page.</summary>
    Function OpenEncrypt(Optional document As Boolean = False) As FrmEncrypt
        Forms.Main.Show()
        Click(Forms.Main.btnEncrypt)
        Forms.FrmEncrypt.ROpt2.Checked = document
        Click(Forms.FrmEncrypt.btnNext)
        Return Forms.FrmEncrypt
    End Function

    Function OpenDecrypt(Optional document As Boolean = False) As FrmDecrypt
        Forms.Main.Show()
        Click(Forms.Main.btnDecrypt)
        Dim wizard = Forms.FrmDecrypt
        Dim mode = If(document, wizard.ROpt2, wizard.ROpt1)
        mode.Checked = True
        Click(wizard.btnNext)
        Return wizard
    End Function

    Function OpenWizard(name As String) As Form
        If name = "FrmEncrypt" Then Return OpenEncrypt()
        Return OpenDecrypt()
    End Function

    ''' <summary>Types the key and its confirmation and clicks Next; returns the messages shown.</summary>
    Function TypeKey(wizard As Form, key As String, confirm As String, ParamArray answers() As Boolean) As List(Of String)
        Control(Of TextBox)(wizard, "txtPassword1").Text = key
        Control(Of TextBox)(wizard, "txtPassword2").Text = confirm
        Return Click(Control(Of Button)(wizard, "btnNext"), answers)
    End Function

    Function EncryptText(key As String, text As String) As String
        Dim wizard = OpenEncrypt()
        Assert.Empty(TypeKey(wizard, key, key))
        wizard.txtText.Text = text
        Click(wizard.btnEncrypt)
        Return wizard.RTBOutput.Text
    End Function

    Function DecryptText(key As String, cipher As String) As List(Of String)
        Dim wizard = OpenDecrypt()
        Assert.Empty(TypeKey(wizard, key, key))
        wizard.txtText.Text = cipher
        Return Click(wizard.btnDecrypt)
    End Function

    ''' <summary>Encrypts the document with the Clipboard output and returns the cipher.</summary>
    Function EncryptDocument(key As String, document As String) As String
        Dim wizard = OpenEncrypt(True)
        TypeKey(wizard, key, key)
        wizard.txtPath.Text = document
        Assert.Equal({"Cipher output has been copied to Clipboard."}, Click(wizard.btnGo))
        CloseAll()
        Return Clipboard.GetText()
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
    Sub TextOfSeveralLinesWithAccentsComesBackExactly()
        Dim text = "Première ligne : déjà vu" & vbCrLf & "Zweite Zeile: Grüße, ñandú" & vbCrLf & "third line"
        Dim cipher = EncryptText(LongKey, text)
        CloseAll()
        DecryptText(LongKey, cipher)
        Assert.Equal(text, Forms.FrmDecrypt.RTBOutput.Text)
    End Sub

    <Fact>
    Sub DocumentComesBackByteForByte()
        Dim original = New Text.UTF8Encoding(False).GetBytes("Dès l'aube," & vbCrLf & "à l'heure où blanchit la campagne," & vbLf & "je partirai." & vbCrLf)
        Dim document = Path.Combine(Folder, "letter.txt")
        IO.File.WriteAllBytes(document, original)
        Dim cipher = WriteFile("cipher.txt", EncryptDocument(LongKey, document))
        Dim wizard = OpenDecrypt(True)
        TypeKey(wizard, LongKey, LongKey)
        wizard.txtPath.Text = cipher
        wizard.txtSaveAs.Text = Path.Combine(Folder, "plain.txt")
        Assert.Equal({"Operations completed successfully."}, Click(wizard.btnGo))
        Assert.Equal(original, IO.File.ReadAllBytes(wizard.txtSaveAs.Text))
    End Sub

    <Fact>
    Sub WrongKeyIsReportedAndTheRightKeyThenWorks()
        Dim cipher = WriteFile("cipher.txt", EncryptDocument(LongKey, WriteFile("note.txt", "meet me at noon")))
        Dim wizard = OpenDecrypt(True)
        TypeKey(wizard, "another key of 28 letters!!!", "another key of 28 letters!!!")
        wizard.txtPath.Text = cipher
        wizard.txtSaveAs.Text = Path.Combine(Folder, "plain.txt")
        Assert.Equal({"Invalid Private Key used. Please check your Key."}, Click(wizard.btnGo))
        Assert.False(IO.File.Exists(wizard.txtSaveAs.Text))
        Click(wizard.btnBack)
        TypeKey(wizard, LongKey, LongKey)
        Assert.Equal({"Operations completed successfully."}, Click(wizard.btnGo))
        Assert.Equal("meet me at noon", IO.File.ReadAllText(wizard.txtSaveAs.Text))
    End Sub

    <Theory, InlineData("FrmEncrypt"), InlineData("FrmDecrypt")>
    Sub TypedKeyRules(name As String)
        Dim wizard = OpenWizard(name)
        Dim nextButton = Control(Of Button)(wizard, "btnNext")
        Assert.Equal({"You should enter and confirm your private key first."}, TypeKey(wizard, "", ""))
        Assert.Equal({"The Key must be at least a six character length word."}, TypeKey(wizard, "abcde", "abcdX"))
        Assert.Equal({"The Keys you've provided do not match."}, TypeKey(wizard, "abcdefgh", "abcdefgX"))
        Dim warning = Forms.WARNING_MessageBox.lblMsg.Text
        Assert.Equal({warning}, TypeKey(wizard, "abcdefgh", "abcdefgh", False))
        Assert.True(nextButton.Enabled)
        Assert.Equal({warning}, TypeKey(wizard, "abcdefgh", "abcdefgh", True))
        Assert.False(nextButton.Enabled)
    End Sub

    <Theory, InlineData("FrmEncrypt"), InlineData("FrmDecrypt")>
    Sub KeyFileRules(name As String)
        Dim wizard = OpenWizard(name)
        Control(Of CheckBox)(wizard, "ChkKey").Checked = True
        Dim location = Control(Of TextBox)(wizard, "txtLocation")
        Dim nextButton = Control(Of Button)(wizard, "btnNext")
        location.Text = WriteFile("key.pem", LongKey)
        Assert.Equal({"The file you've selected is invalid."}, Click(nextButton))
        location.Text = Path.Combine(Folder, "missing.ckey")
        Assert.Equal({"The file you've selected does not exist."}, Click(nextButton))
        location.Text = WriteFile("key.ckey", LongKey)
        Assert.Empty(Click(nextButton))
        Assert.False(nextButton.Enabled)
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
