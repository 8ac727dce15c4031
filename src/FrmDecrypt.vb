' A step-by-step decryption form that moves from a start page to a key page and then to either a
' text page (GB_TextDecrypt) or a document page (GB_DocDecrypt), chosen by ROpt1 or ROpt2. The
' current step is held only in the groups' Visible flags, which btnNext_Click and btnBack_Click
' read to decide where to go. Next runs CheckPass, which hands the key to
' TALTAREN_Crypt.CreateKey, so the key is set before either decrypt page appears. Both decrypt
' paths run UnMask and then Decrypt, and then check TALTAREN_Crypt.IsKeyInvalid to detect a wrong
' key.
Imports System.IO
Imports System.IO.StringWriter
Imports System.IO.File

Public Class FrmDecrypt
    ''' <summary>
    ''' Checks the typed key or key file and passes it to TALTAREN_Crypt.CreateKey. Returns False, after
    ''' a message, on any failure, so Next stays on the key page.
    ''' </summary>
    Function CheckPass() As Boolean
        If Not ChkKey.Checked Then
            Dim pass As String = txtPassword1.Text
            ' Comparing a VB String to Nothing is also true for an empty string, so a blank box is
            ' caught here before Length is read.
            If pass = Nothing Then TALTAREN_Crypt.Message("You should enter and confirm your private key first.", "TALTAREN Crypt - Missing Key", "error") : Return False
            If pass.Length < 6 Then TALTAREN_Crypt.Message("The Key must be at least a six character length word.", "TALTAREN Crypt - Key too short", "error") : Return False
            ' The length checks come before the match check, so a five-character key reports "too
            ' short" even if the confirmation differs.
            If pass = txtPassword2.Text Then
                ' A key of 6 to 19 characters needs a Yes on the warning dialog; for example, 10
                ' characters shows the dialog, while 20 goes straight to CreateKey.
                If pass.Length < 20 Then
                    WARNING_MessageBox.ShowDialog()
                    If WARNING_MessageBox.DialogResult = Windows.Forms.DialogResult.Yes Then
                        ' A False from CreateKey keeps the wizard on the key page; no message is
                        ' shown here for that case.
                        If Not TALTAREN_Crypt.CreateKey(txtPassword1.Text) Then Return False
                    Else
                        Return False
                    End If
                Else
                    If Not TALTAREN_Crypt.CreateKey(txtPassword1.Text) Then Return False
                End If
            Else
                TALTAREN_Crypt.Message("The Keys you've provided do not match.", "TALTAREN - Invalid Keys", "error")
                Return False
            End If
        Else
            If Not txtLocation.Text = Nothing Then
                If File.Exists(txtLocation.Text) Then
                    ' The extension match ignores case, so ".TXT" or ".CKEY" is accepted too.
                    If Path.GetExtension(txtLocation.Text).ToLowerInvariant = ".txt" Or Path.GetExtension(txtLocation.Text).ToLowerInvariant = ".ckey" Then
                        ' The whole file content becomes the key, line breaks included, so "abcde"
                        ' followed by CRLF counts as 7 characters and passes the six-character
                        ' check.
                        Dim reader As New StreamReader(txtLocation.Text)
                        Dim Read As String = reader.ReadToEnd
                        reader.Dispose()
                        If Read.Length < 6 Then TALTAREN_Crypt.Message("The Key file should at least be six characters length.", "TALTAREN Crypt", "error") : Return False
                        If Read.Length < 20 Then
                            ' ShowDialog returns the form's DialogResult, so this tests the same
                            ' thing as the two-step form used for typed keys.
                            If WARNING_MessageBox.ShowDialog = Windows.Forms.DialogResult.Yes Then
                                If Not TALTAREN_Crypt.CreateKey(Read) Then Return False
                            Else
                                Return False
                            End If
                        Else
                            If Not TALTAREN_Crypt.CreateKey(Read) Then Return False
                        End If
                    Else
                        TALTAREN_Crypt.Message("The file you've selected is invalid.", "TALTAREN Crypt - Invalid File", "error")
                        Return False
                    End If
                Else
                    TALTAREN_Crypt.Message("The file you've selected does not exist.", "TALTAREN Crypt - File not found", "error")
                    Return False
                End If
            Else
                TALTAREN_Crypt.Message("You've not selected any Key file.", "TALTAREN Crypt", "error")
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub chkDisplay_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisplay.CheckedChanged
        If chkDisplay.Checked Then
            ' A zero PasswordChar turns masking off, so both boxes show the key as plain text.
            txtPassword1.PasswordChar = Nothing
            txtPassword2.PasswordChar = Nothing
        Else
            txtPassword1.PasswordChar = "●"c
            txtPassword2.PasswordChar = "●"c
        End If
    End Sub
    Private Sub ChkKey_CheckedChanged(sender As Object, e As EventArgs) Handles ChkKey.CheckedChanged
        ' Only one key source is enabled at a time, matching the branch CheckPass takes on
        ' ChkKey.Checked.
        If ChkKey.Checked Then
            txtPassword1.Enabled = False
            txtPassword2.Enabled = False
            GBKey.Enabled = True
            chkDisplay.Enabled = False
        Else
            txtPassword1.Enabled = True
            txtPassword2.Enabled = True
            GBKey.Enabled = False
            chkDisplay.Enabled = True
        End If
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim dialog As New OpenFileDialog
        dialog.FileName = Nothing
        dialog.Filter = "Text Document|*.txt|TALTAREN Key File|*.ckey"
        dialog.Multiselect = False
        dialog.Title = "Choose Key file"
        dialog.ShowHelp = False
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtLocation.Text = dialog.FileName
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' With no group shown, the form is on its start page, and Next only reveals the key page.
        If Not GB_PrivateKey.Visible And Not GB_TextDecrypt.Visible Then
            GB_PrivateKey.Visible = True : Return
        ElseIf GB_PrivateKey.Visible And ROpt1.Checked Then
            If Not CheckPass() Then Return
            ' The key page is not hidden here, so the text page shows on top of it; btnBack_Click
            ' depends on this combination to recognise the text page.
            GB_TextDecrypt.Visible = True : btnNext.Enabled = False : btnCancel.Enabled = False : Return
        ElseIf GB_PrivateKey.Visible And ROpt2.Checked Then
            If Not CheckPass() Then Return
            ' Unlike the text path, the key page is hidden and Cancel stays enabled.
            GB_PrivateKey.Visible = False : GB_DocDecrypt.Visible = True : btnNext.Enabled = False : Return
        End If
    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Back from the start page returns to Main and closes this form.
        If Not GB_PrivateKey.Visible And Not GB_TextDecrypt.Visible And Not GB_DocDecrypt.Visible Then
            Main.Show() : Close() : Return
        ElseIf GB_PrivateKey.Visible And Not GB_TextDecrypt.Visible Then
            GB_PrivateKey.Visible = False : Return
        ElseIf GB_TextDecrypt.Visible Then
            ' Confirmation is asked only when there is decrypted output to lose; No leaves the
            ' page as it is.
            If RTBOutput.Text <> Nothing Then If ExitQuestion.ShowDialog = Windows.Forms.DialogResult.No Then Return
            ' Both boxes are cleared so that a later visit with a different key starts empty.
            RTBOutput.Text = Nothing : txtText.Text = Nothing
            ' Next and Cancel were disabled on the text page, so Back is the only way off it and
            ' must re-enable them.
            GB_TextDecrypt.Visible = False : GB_PrivateKey.Visible = True : btnNext.Enabled = True : btnCancel.Enabled = True : Return
        ElseIf GB_DocDecrypt.Visible Then
            GB_PrivateKey.Visible = True : GB_DocDecrypt.Visible = False : btnNext.Enabled = True : Return
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The button caption is set before the prompt, and only a returned "Yes" closes the form.
        FrmMsg.BtnExit.Text = "&Yes"
        If TALTAREN_Crypt.Message("Are you sure to cancel operations?", "TALTAREN Crypt - Confirm Action", "question") = "Yes" Then
            Main.Show() : Close()
        End If
    End Sub

    Private Sub btnDecrypt_Click(sender As Object, e As EventArgs) Handles btnDecrypt.Click
        If Not txtText.Text = Nothing Then
            RTBOutput.Clear()
            ' The result is assigned before the key check, so whatever Decrypt returned stays in
            ' the box when the key is invalid.
            RTBOutput.Text = TALTAREN_Crypt.Decrypt(TALTAREN_Crypt.UnMask(txtText.Text))
            If TALTAREN_Crypt.IsKeyInvalid Then TALTAREN_Crypt.Message("Invalid Private Key used. Please check your Key.", "TALTAREN Crypt - Decryption Failed", "error") : Return
            ' The sound plays only when the key check passed.
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
        End If
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        If Not RTBOutput.Text = Nothing Then
            My.Computer.Clipboard.SetText(RTBOutput.Text)
            TALTAREN_Crypt.Message("Cipher text successfully copied to clipboard.", "TALTAREN Crypt", "info")
        End If
    End Sub

    ''' <summary>
    ''' Picks the input document, which btnGo_Click reads from txtPath.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim dialog As New OpenFileDialog
        dialog.FileName = Nothing
        dialog.Filter = "Text Document|*.txt"
        dialog.Multiselect = False
        dialog.ShowHelp = False
        dialog.Title = "Browse text document"
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtPath.Text = dialog.FileName
    End Sub

    ''' <summary>
    ''' Picks the output path; the file is written only by btnGo_Click.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim dialog As New SaveFileDialog
        dialog.FileName = Nothing
        dialog.Filter = "Text Document|*.txt"
        dialog.ShowHelp = False
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtSaveAs.Text = dialog.FileName
    End Sub

    Private Sub btnGo_Click(sender As Object, e As EventArgs) Handles btnGo.Click
        ' Resets the progress bar and label so that a repeat run starts from a clean state.
        ProgBar.Value = 0
        lblAction.Text = "Performing action:"
        ' The input must exist and end in ".txt"; the output path only needs a ".txt" extension.
        If File.Exists(txtPath.Text) Then
            If Not txtPath.Text = Nothing Then
                If Not Path.GetExtension(txtPath.Text).ToLowerInvariant = ".txt" Then
                    TALTAREN_Crypt.Message("Invalid document format. Please use "".txt"" format.", "TALTAREN Crypt", "error") : Return
                Else
                    If Not txtSaveAs.Text = Nothing Then
                        If Not Path.GetExtension(txtSaveAs.Text).ToLowerInvariant = ".txt" Then
                            TALTAREN_Crypt.Message("Invalid document format. Please use "".txt"" format.", "TALTAREN Crypt", "error") : Return
                        Else
                            ' The marquee only signals activity during the read, decrypt and write
                            ' steps; it is switched back to Continuous on both the failure and
                            ' success paths.
                            ProgBar.Style = ProgressBarStyle.Marquee
                            ProgBar.MarqueeAnimationSpeed = 300
                            lblAction.Text += " Decrypting..."
                            Dim reader As New StreamReader(txtPath.Text)
                            Dim cipher As String = TALTAREN_Crypt.UnMask(reader.ReadToEnd)
                            reader.Dispose()
                            Dim decipher As String = TALTAREN_Crypt.Decrypt(cipher)
                            ' On a wrong key this returns before the StreamWriter is created, so
                            ' the output file is neither created nor overwritten.
                            If TALTAREN_Crypt.IsKeyInvalid Then TALTAREN_Crypt.Message("Invalid Private Key used. Please check your Key.", "TALTAREN Crypt - Decryption Failed", "error") : ProgBar.Style = ProgressBarStyle.Continuous : ProgBar.Value = 0 : lblAction.Text = "Performing action:" : Return
                            ' StreamWriter with only a path replaces any existing file and writes
                            ' UTF-8.
                            Dim writer As New StreamWriter(txtSaveAs.Text)
                            writer.Write(decipher)
                            writer.Dispose()
                            ProgBar.Style = ProgressBarStyle.Continuous
                            ProgBar.Value = 100
                            lblAction.Text = "Performing action:"
                        End If
                        ' This is reached only after the file is written, because the
                        ' bad-extension branch above returns first.
                        TALTAREN_Crypt.Message("Operations completed successfully.", "TALTAREN Crypt", "info")
                    Else
                        TALTAREN_Crypt.Message("Please select where to save output text.", "TALTAREN Crypt", "error")
                    End If
                End If
            Else
                TALTAREN_Crypt.Message("The path you supplied is invalid. Path empty.", "TALTAREN Crypt", "error")
            End If
        Else
            TALTAREN_Crypt.Message("The file path you entered is invalid.", "TALTAREN Crypt", "error")
        End If
    End Sub

    Private Sub FrmDecrypt_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
