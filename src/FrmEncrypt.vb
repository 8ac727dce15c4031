Imports System.IO

''' <summary>
''' Wizard form. The visibility of GB_PrivateKey, GB_TextEncrypt and GB_DocEncrypt is the wizard's
''' only state; with none visible the mode choice is shown.
''' </summary>
Public Class FrmEncrypt
#Region "Variables"
    'Save file location 
    Dim SaveLocation As String = Nothing
#End Region

    ' ======= Key Validation ========

#Region "Pre-Validations"
    ''' <summary>
    ''' Validate user entered key/keyfile.
    ''' </summary>
    Public Function CheckPass() As Boolean
        'Check if user using a user created password or an Key file
        If Not ChkKey.Checked Then
            'The user's not using a ckey file.
            'Get user defined password
            Dim Password As String = txtPassword1.Text
            ' Comparing a string to Nothing with = is also true for an empty string, so an empty
            ' box gets the missing-key message.
            If Password = Nothing Then
                Message("You should enter and confirm your private key first.", "TALTAREN Crypt - Missing Key", "error")
                Return False
            Else
                'Validate password length.
                'It must at least six characters length.
                If Password.Length < 6 Then
                    ' The length rule is checked before the confirmation box is compared, so a
                    ' short key is reported as too short even when the two entries differ.
                    Message("The Key must be at least a six character length word.", "TALTAREN Crypt - Key too short", "error")
                    Return False
                End If
            End If
            'Check if both the passwords match
            If Password = txtPassword2.Text Then
                'Password length validation.
                'The best length is a 20+ characters.
                If Password.Length < 20 Then
                    'Show WARNING_MessageBox
                    WARNING_MessageBox.ShowDialog()
                    ' ShowDialog sets the form's DialogResult, so this reads the choice just made.
                    ' Keys of 6 to 19 characters go on only when the user answers Yes.
                    If WARNING_MessageBox.DialogResult = DialogResult.Yes Then
                        'User is sure to proceed. Move to encrypt.
                        If CreateKey(txtPassword1.Text) = False Then
                            Return False
                        End If
                    Else
                        'User changed his mind.
                        Return False
                    End If
                Else
                    If CreateKey(txtPassword1.Text) = False Then
                        Return False
                    End If
                End If
            Else 'Error on key1 and key2 (Unconfirmed, must return false!)
                Message("The Keys you've provided do not match.", "TALTAREN - Invalid Keys", "error")
                Return False
            End If
        Else 'User's using a CKey file. Check the file is valid beofre an encryption is to be started.
            'Ensure the user selected file path.
            If txtLocation.Text <> Nothing Then
                'Check whether the selected file is actually a file.
                If File.Exists(txtLocation.Text) Then
                    ' Only .txt and .ckey are accepted, matching the filters in btnOpen_Click.
                    If Path.GetExtension(txtLocation.Text).ToLowerInvariant = ".txt" Or Path.GetExtension(txtLocation.Text).ToLowerInvariant = ".ckey" Then
                        'File exists. Now lets read and use the file.
                        Dim fileReader As StreamReader = New StreamReader(txtLocation.Text)
                        ' The whole file is the key, so any trailing line break is part of it and
                        ' counts toward the 6 and 20 character limits. Key files need no
                        ' confirmation.
                        Dim KeyF As String = fileReader.ReadToEnd
                        fileReader.Dispose()
                        'The key length should at least be six words. Else return error.
                        If KeyF.Length < 6 Then
                            Message("The Key file should at least be six characters length.", "TALTAREN Crypt", "error")
                            Return False
                        Else 'Key length valid
                            'Check whether the key file is shorter than 20 characters.
                            If KeyF.Length < 20 Then
                                'Call WARNING_MessageBox
                                If WARNING_MessageBox.ShowDialog = DialogResult.Yes Then
                                    If CreateKey(KeyF) = False Then Return False
                                Else
                                    Return False
                                End If
                            Else
                                'Moment of truth. Did the user created key match?
                                If CreateKey(KeyF) = False Then Return False
                            End If
                        End If
                    Else
                        Message("The file you've selected is invalid.", "TALTAREN Crypt - Invalid File", "error")
                        Return False
                    End If
                Else 'Invalid Key file.
                    Message("The file you've selected does not exist.", "TALTAREN Crypt - File not found", "error")
                    Return False
                End If
            Else
                'Selected key file empty! Return error.
                Message("You've not selected any Key file.", "TALTAREN Crypt", "error")
                Return False
            End If
        End If
        'Everthing perfect. Encrypt away!
        Return True
    End Function
#End Region

    ' ======= Form Navigation ========

#Region "Navigation buttons (Back, Next, Cancel)"

    ''' <summary>
    ''' The branch order matters: the first branch is only the mode screen, and the second is the
    ''' key step.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'Back button performs different actions according to different state.
        If GB_PrivateKey.Visible = False And GB_TextEncrypt.Visible = False And GB_DocEncrypt.Visible = False Then
            'If no panel is visible (the form's first state) show Main and exit
            Main.Show()
            Me.Close()
            Exit Sub
        ElseIf GB_PrivateKey.Visible = True And GB_TextEncrypt.Visible = False Then
            GB_PrivateKey.Visible = False
            Exit Sub
        ElseIf GB_TextEncrypt.Visible = True Then
            'When Text Encryption's enabled
            If RTBOutput.Text <> Nothing Then
                ' Answering No keeps the cipher output and stays on this step.
                If ExitQuestion.ShowDialog = Windows.Forms.DialogResult.No Then Exit Sub
            End If
            'Clear both input and the output textboxes
            RTBOutput.Text = Nothing
            txtText.Text = Nothing
            'Change groupbox visibility
            GB_TextEncrypt.Visible = False
            GB_PrivateKey.Visible = True
            ' Next and Cancel were disabled on entering the text step, so Back must enable them
            ' again.
            btnNext.Enabled = True
            btnCancel.Enabled = True
        ElseIf GB_DocEncrypt.Visible = True Then
            'When Document Encryption's enabled.
            txtPath.Text = Nothing
            'Chnage groupbox visibility
            GB_PrivateKey.Visible = True
            GB_DocEncrypt.Visible = False
            btnNext.Enabled = True
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The first step leads to the key panel. btnNext is disabled on the document step, so that
        ' panel does not need checking here.
        If GB_PrivateKey.Visible = False And GB_TextEncrypt.Visible = False Then
            GB_PrivateKey.Visible = True
        ElseIf GB_PrivateKey.Visible = True And ROpt1.Checked = True Then
            ' The panel only changes when the key passes; on failure CheckPass has already shown
            ' its message.
            If CheckPass() = False Then Exit Sub
            'display Text encryption an disable other modes
            GB_DocEncrypt.Visible = False
            GB_PrivateKey.Visible = False
            GB_TextEncrypt.Visible = True
            btnNext.Enabled = False
            btnCancel.Enabled = False
        ElseIf GB_PrivateKey.Visible = True And ROpt2.Checked = True Then
            If CheckPass() = False Then Exit Sub
            'Show all that needed
            GB_PrivateKey.Visible = False
            GB_TextEncrypt.Visible = False
            GB_DocEncrypt.Visible = True
            ' The progress bar and label are cleared so an earlier run's result is not shown.
            ProgBar.Value = 0
            lblProgress.Text = Nothing
            btnNext.Enabled = False
        End If
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Every question prompt in this form is preceded by this caption change; keep them paired.
        FrmMsg.BtnExit.Text = "&Yes"
        If TALTAREN_Crypt.Message("Are you sure to cancel operations?", "TALTAREN Crypt - Confirm Action", "question") = "Yes" Then
            Main.Show()
            Me.Close()
        End If
    End Sub
#End Region

    ' ======= Document Encryption ========

#Region "Document Encryption"

#Region "Button Sections (Browse)"
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TxtOpen As New OpenFileDialog()
        TxtOpen.FileName = Nothing
        TxtOpen.Filter = "Text Document|*.txt"
        TxtOpen.Multiselect = False
        TxtOpen.ShowHelp = False
        TxtOpen.Title = "Browse text document"
        If TxtOpen.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtPath.Text = TxtOpen.FileName
        End If
    End Sub
#End Region

#Region "Document encryption options buttons"
    ''' <summary>
    ''' Unchecking this when Save is also off either turns Save on or turns this back on, so one
    ''' output always stays on. Turning Save on opens its dialog, and cancelling that dialog
    ''' unchecks Save, which checks this box again.
    ''' </summary>
    Private Sub ClipboardOpt_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClipboardOpt.CheckedChanged
        'Encrypted data should forcible saved in somewhere or Clipboard. Prevent both options getting unchecked.
        If ClipboardOpt.Checked = False Then
            If SaveOpt.Checked = False Then
                FrmMsg.BtnExit.Text = "&Yes"
                If TALTAREN_Crypt.Message("Save cipher output to file instead?", "TALTAREN Crypt", "question") = "Yes" Then
                    SaveOpt.Checked = True
                Else
                    ClipboardOpt.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub SaveOpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveOpt.CheckedChanged
        If SaveOpt.Checked = True Then
            'Source text could be overwritten when needed.So let's enable Replace option too.
            ReplaceOpt.Enabled = True
            'Prompt user for the save location -------------------------
            Dim Save As New SaveFileDialog()
            Save.FileName = Nothing
            Save.Filter = "Text Document|*.txt"
            Save.ShowHelp = False
            Save.SupportMultiDottedExtensions = True
            If Save.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                SaveLocation = Save.FileName
            Else
                ' This fires the handler again, now in the unchecked branch: Replace is disabled,
                ' SaveLocation is cleared and Clipboard is forced on.
                SaveOpt.Checked = False
            End If
        Else
            'User doesn't want to replace the original text file because he doesn't want to save encrypted data.
            'The data is instead copied to Clipboard.
            ReplaceOpt.Enabled = False
            SaveLocation = Nothing
            ' Replace is only disabled, not unchecked, but btnGo reads it only while Save is
            ' checked.
            ClipboardOpt.Checked = True
        End If
    End Sub

    Private Sub ReplaceOpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplaceOpt.CheckedChanged
        'Warn user about Over-writing an encrypted file. This option will richly replace the original file.
        'In Original text file, non-encrypted text will be masked.
        'To prevent choices being gone, program is allowing user select both options, Replace & Save.
        If ReplaceOpt.Checked Then 'Confirmation message
            FrmMsg.BtnExit.Text = "&Yes"
            If TALTAREN_Crypt.Message("Are you sure to overwrite existing file?", "TALTAREN Crypt", "question") <> "Yes" Then
                ' Unchecking fires this handler again, but with Checked false no second prompt
                ' appears.
                ReplaceOpt.Checked = False
            End If
        End If
    End Sub
#End Region

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        'Nulify/Set Progressbar to default(nill) state
        ProgBar.Value = 0
        lblProgress.Text = Nothing
        'Check the existence of the file the user provided
        If File.Exists(txtPath.Text) Then
            'Skip encryption if the user failed to supply a valid path.
            If txtPath.Text <> Nothing Then
                'Encrypt
                Dim fileReader As StreamReader = New StreamReader(txtPath.Text)
                ' The whole document is read into memory, encrypted, and then masked, the same
                ' pipeline as text encryption.
                Dim EncryptedDS As String = TALTAREN_Crypt.Encrypt(fileReader.ReadToEnd)
                fileReader.Dispose()
                Dim EncryptedDataStack As String = Mask(EncryptedDS)
                'Perform actions according to the options (Save or replace or copy or all three)
                If SaveOpt.Checked Then
                    'It doesn't matter whether one or both options are selected, lets save the file's final destination
                    If ReplaceOpt.Checked = False Then ' Just Save, no replace
                        If SaveLocation <> Nothing Then
                            'Save & save-as only option
                            'Write data to the file
                            Dim fileWriter As StreamWriter = New StreamWriter(SaveLocation)
                            fileWriter.Write(EncryptedDataStack)
                            fileWriter.Dispose()
                        Else
                            'No location save at My Documents
                            'Set file path we default open upon failure to find any file
                            Dim File_Loc_Fail As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\TALTAREN" & DateTime.MinValue.ToString("yyyyMMddHHmmss") & ".txt"
                            'Write data to the file
                            Dim fileWriter_Loc_Fail As StreamWriter = New StreamWriter(File_Loc_Fail)
                            ' StreamWriter with only a path overwrites an existing file, and this
                            ' fallback name is the same on every run, so each fallback save
                            ' replaces the last one.
                            fileWriter_Loc_Fail.Write(EncryptedDataStack)
                            fileWriter_Loc_Fail.Dispose()
                            Message("Output saved in My Doucuments as TALTAREN" & DateTime.MinValue.ToString("yyyyMMddHHmmss") & ".txt", "TALTAREN Crypt", "info")
                        End If
                    Else ' Both selected Save & replace
                        ' When Replace is checked, SaveLocation is never written; only the
                        ' document at txtPath is deleted and rewritten. If writing fails after
                        ' Kill, the masked output is kept only on the Clipboard.
                        Try
                            'Replacing file
                            Kill(txtPath.Text)
                            Dim rplfilewriter As StreamWriter = New StreamWriter(txtPath.Text)
                            rplfilewriter.Write(EncryptedDataStack)
                            rplfilewriter.Dispose()
                        Catch ex As Exception
                            'Errors on saving and/or replacing a file
                            'Exceptions happen when;
                            '       1. User failed to save the file
                            '       2. As app failed to delete and replace the original file
                            'Alert user for any possible error
                            Message("Failed to save file. Copying output to clipboard.", "TALTAREN Crypt", "error")
                            'Copy the masked encrypted output to the Clipboard as a backup copy to the user.
                            My.Computer.Clipboard.SetText(EncryptedDataStack)
                            Message("Cipher text has been copied to Clipboard.", "TALTAREN Crypt", "info")
                        End Try
                    End If
                End If
                ' This runs whether or not a save was done, so with both options on the output is
                ' written and copied.
                If ClipboardOpt.Checked = True Then
                    'Backup the encrypted file in to the Clipboard for further usage
                    My.Computer.Clipboard.SetText(EncryptedDataStack)
                    Message("Cipher output has been copied to Clipboard.", "TALTAREN Crypt", "info")
                End If
            Else 'user Provided an invalid path. NULL and empty should be detected before saving in case BACKUP options is enabled and above all the file contained data for encrypting.
                Message("The path you supplied is invalid. Path empty.", "TALTAREN Crypt", "error")
            End If
        Else 'File not found
            Message("The file path you entered in invalid.", "TALTAREN Crypt", "error")
        End If
    End Sub
#End Region

#Region "Both Text & Document Encrypt options"
    Private Sub chkDisplay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisplay.CheckedChanged
        'Display key box
        If chkDisplay.Checked = True Then
            ' A PasswordChar of Nothing is character zero, which turns masking off.
            txtPassword1.PasswordChar = Nothing
            txtPassword2.PasswordChar = Nothing
        Else
            txtPassword1.PasswordChar = "●"c
            txtPassword2.PasswordChar = "●"c
        End If
    End Sub

    Private Sub ChkKey_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkKey.CheckedChanged
        'Usually, you have to choose between a saved key file and the user defined password.
        'There for, you can't avoid this step
        If ChkKey.Checked Then
            'User's using a ckey file
            GBKey.Enabled = True
            ' CheckPass chooses the key source from ChkKey alone, so text left in the disabled
            ' password boxes is ignored.
            txtPassword1.Enabled = False
            txtPassword2.Enabled = False
            chkDisplay.Enabled = False
        Else
            'User's using a regular password
            GBKey.Enabled = False
            txtPassword1.Enabled = True
            txtPassword2.Enabled = True
            chkDisplay.Enabled = True
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim ckeyfile As New OpenFileDialog()
        ckeyfile.FileName = Nothing
        ' These filters match the extensions CheckPass accepts.
        ckeyfile.Filter = "Text Document|*.txt|Ckey File|*.ckey"
        ckeyfile.Multiselect = False
        ckeyfile.ShowHelp = False
        ckeyfile.Title = "Choose Key file"
        If ckeyfile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtLocation.Text = ckeyfile.FileName
        End If
    End Sub
#End Region

#Region "Text Encryption"

    ''' <summary>
    ''' Encrypts user entered text data.
    ''' </summary>
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click

        ' An empty box also compares equal to Nothing, so no output is produced for empty input.
        If txtText.Text <> Nothing Then
            'Initialize all variables
            RTBOutput.Clear()
            Dim DataBeforeEncryption As String = txtText.Text
            'Actual data encryption takes place here.
            Dim EncryptedDataStack As String = Mask(TALTAREN_Crypt.Encrypt(DataBeforeEncryption))
            RTBOutput.Text = EncryptedDataStack
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        End If
    End Sub


    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        'Copy outputs into Clipboard for further usages.
        If RTBOutput.Text <> Nothing Then
            ' The guard matters because Clipboard.SetText throws on an empty string.
            My.Computer.Clipboard.SetText(RTBOutput.Text)
            Message("Cipher text successfully copied to clipboard.", "TALTAREN Crypt", "info")
        End If
    End Sub

#End Region

End Class
