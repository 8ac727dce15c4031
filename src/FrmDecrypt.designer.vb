<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDecrypt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDecrypt))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GB_DocDecrypt = New System.Windows.Forms.GroupBox()
        Me.Sub_GBdoc_2 = New System.Windows.Forms.GroupBox()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.Sub_GBdoc_1 = New System.Windows.Forms.GroupBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtSaveAs = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GB_PrivateKey = New System.Windows.Forms.GroupBox()
        Me.GB_TextDecrypt = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.RTBOutput = New System.Windows.Forms.RichTextBox()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.txtText = New System.Windows.Forms.TextBox()
        Me.ChkKey = New System.Windows.Forms.CheckBox()
        Me.GBKey = New System.Windows.Forms.GroupBox()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.chkDisplay = New System.Windows.Forms.CheckBox()
        Me.txtPassword2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.txtPassword1 = New System.Windows.Forms.TextBox()
        Me.ROpt2 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ROpt1 = New System.Windows.Forms.RadioButton()
        Me.LblBanner = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GB_DocDecrypt.SuspendLayout()
        Me.Sub_GBdoc_2.SuspendLayout()
        Me.Sub_GBdoc_1.SuspendLayout()
        Me.GB_PrivateKey.SuspendLayout()
        Me.GB_TextDecrypt.SuspendLayout()
        Me.GBKey.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(341, 363)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(422, 363)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "< &Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(503, 363)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "&Next >"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.GB_DocDecrypt)
        Me.GroupBox1.Controls.Add(Me.GB_PrivateKey)
        Me.GroupBox1.Controls.Add(Me.ROpt2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ROpt1)
        Me.GroupBox1.Controls.Add(Me.LblBanner)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 345)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'GB_DocDecrypt
        '
        Me.GB_DocDecrypt.Controls.Add(Me.Sub_GBdoc_2)
        Me.GB_DocDecrypt.Controls.Add(Me.Sub_GBdoc_1)
        Me.GB_DocDecrypt.Controls.Add(Me.Label8)
        Me.GB_DocDecrypt.Controls.Add(Me.txtPath)
        Me.GB_DocDecrypt.Controls.Add(Me.Button1)
        Me.GB_DocDecrypt.Location = New System.Drawing.Point(194, 43)
        Me.GB_DocDecrypt.Name = "GB_DocDecrypt"
        Me.GB_DocDecrypt.Size = New System.Drawing.Size(363, 296)
        Me.GB_DocDecrypt.TabIndex = 10
        Me.GB_DocDecrypt.TabStop = False
        Me.GB_DocDecrypt.Text = "Text document decryption:"
        Me.GB_DocDecrypt.Visible = False
        '
        'Sub_GBdoc_2
        '
        Me.Sub_GBdoc_2.Controls.Add(Me.btnGo)
        Me.Sub_GBdoc_2.Controls.Add(Me.lblProgress)
        Me.Sub_GBdoc_2.Controls.Add(Me.lblAction)
        Me.Sub_GBdoc_2.Controls.Add(Me.ProgBar)
        Me.Sub_GBdoc_2.Location = New System.Drawing.Point(6, 190)
        Me.Sub_GBdoc_2.Name = "Sub_GBdoc_2"
        Me.Sub_GBdoc_2.Size = New System.Drawing.Size(351, 100)
        Me.Sub_GBdoc_2.TabIndex = 16
        Me.Sub_GBdoc_2.TabStop = False
        Me.Sub_GBdoc_2.Text = "Decrypt:"
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(6, 65)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(75, 23)
        Me.btnGo.TabIndex = 2
        Me.btnGo.Text = "&Go"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.Location = New System.Drawing.Point(98, 20)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(0, 13)
        Me.lblProgress.TabIndex = 1
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.Location = New System.Drawing.Point(3, 20)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(92, 13)
        Me.lblAction.TabIndex = 1
        Me.lblAction.Text = "Performing action:"
        '
        'ProgBar
        '
        Me.ProgBar.Location = New System.Drawing.Point(7, 36)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(338, 23)
        Me.ProgBar.TabIndex = 0
        '
        'Sub_GBdoc_1
        '
        Me.Sub_GBdoc_1.Controls.Add(Me.btnBrowse)
        Me.Sub_GBdoc_1.Controls.Add(Me.txtSaveAs)
        Me.Sub_GBdoc_1.Controls.Add(Me.Label7)
        Me.Sub_GBdoc_1.Location = New System.Drawing.Point(7, 96)
        Me.Sub_GBdoc_1.Name = "Sub_GBdoc_1"
        Me.Sub_GBdoc_1.Size = New System.Drawing.Size(350, 88)
        Me.Sub_GBdoc_1.TabIndex = 15
        Me.Sub_GBdoc_1.TabStop = False
        Me.Sub_GBdoc_1.Text = "Cipher Output:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(269, 55)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtSaveAs
        '
        Me.txtSaveAs.BackColor = System.Drawing.Color.White
        Me.txtSaveAs.Location = New System.Drawing.Point(6, 32)
        Me.txtSaveAs.Name = "txtSaveAs"
        Me.txtSaveAs.ReadOnly = True
        Me.txtSaveAs.Size = New System.Drawing.Size(336, 20)
        Me.txtSaveAs.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Where to save decrypted document:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Document path:"
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.White
        Me.txtPath.Location = New System.Drawing.Point(6, 34)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(353, 20)
        Me.txtPath.TabIndex = 12
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(7, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "&Open"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GB_PrivateKey
        '
        Me.GB_PrivateKey.Controls.Add(Me.GB_TextDecrypt)
        Me.GB_PrivateKey.Controls.Add(Me.ChkKey)
        Me.GB_PrivateKey.Controls.Add(Me.GBKey)
        Me.GB_PrivateKey.Controls.Add(Me.chkDisplay)
        Me.GB_PrivateKey.Controls.Add(Me.txtPassword2)
        Me.GB_PrivateKey.Controls.Add(Me.Label2)
        Me.GB_PrivateKey.Controls.Add(Me.Label5)
        Me.GB_PrivateKey.Controls.Add(Me.lblDesc)
        Me.GB_PrivateKey.Controls.Add(Me.txtPassword1)
        Me.GB_PrivateKey.Location = New System.Drawing.Point(195, 43)
        Me.GB_PrivateKey.Name = "GB_PrivateKey"
        Me.GB_PrivateKey.Size = New System.Drawing.Size(362, 296)
        Me.GB_PrivateKey.TabIndex = 13
        Me.GB_PrivateKey.TabStop = False
        Me.GB_PrivateKey.Text = "Enter your Private Key:"
        Me.GB_PrivateKey.Visible = False
        '
        'GB_TextDecrypt
        '
        Me.GB_TextDecrypt.Controls.Add(Me.Label1)
        Me.GB_TextDecrypt.Controls.Add(Me.btnCopy)
        Me.GB_TextDecrypt.Controls.Add(Me.RTBOutput)
        Me.GB_TextDecrypt.Controls.Add(Me.btnDecrypt)
        Me.GB_TextDecrypt.Controls.Add(Me.txtText)
        Me.GB_TextDecrypt.Location = New System.Drawing.Point(0, 0)
        Me.GB_TextDecrypt.Name = "GB_TextDecrypt"
        Me.GB_TextDecrypt.Size = New System.Drawing.Size(362, 296)
        Me.GB_TextDecrypt.TabIndex = 37
        Me.GB_TextDecrypt.TabStop = False
        Me.GB_TextDecrypt.Text = "Enter cipher to decrypt:"
        Me.GB_TextDecrypt.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Decryption output:"
        '
        'btnCopy
        '
        Me.btnCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(249, 82)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(107, 23)
        Me.btnCopy.TabIndex = 8
        Me.btnCopy.Text = "&Copy to Clipboard"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'RTBOutput
        '
        Me.RTBOutput.BackColor = System.Drawing.Color.White
        Me.RTBOutput.Location = New System.Drawing.Point(6, 111)
        Me.RTBOutput.Name = "RTBOutput"
        Me.RTBOutput.ReadOnly = True
        Me.RTBOutput.Size = New System.Drawing.Size(350, 179)
        Me.RTBOutput.TabIndex = 7
        Me.RTBOutput.Text = ""
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecrypt.Location = New System.Drawing.Point(6, 45)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(75, 23)
        Me.btnDecrypt.TabIndex = 6
        Me.btnDecrypt.Text = "&Decrypt"
        Me.btnDecrypt.UseVisualStyleBackColor = True
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(6, 19)
        Me.txtText.MaxLength = 1000000000
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(350, 20)
        Me.txtText.TabIndex = 5
        '
        'ChkKey
        '
        Me.ChkKey.AutoSize = True
        Me.ChkKey.Location = New System.Drawing.Point(183, 70)
        Me.ChkKey.Name = "ChkKey"
        Me.ChkKey.Size = New System.Drawing.Size(128, 17)
        Me.ChkKey.TabIndex = 36
        Me.ChkKey.Text = "Use a Key file instead"
        Me.ChkKey.UseVisualStyleBackColor = True
        '
        'GBKey
        '
        Me.GBKey.Controls.Add(Me.btnOpen)
        Me.GBKey.Controls.Add(Me.txtLocation)
        Me.GBKey.Enabled = False
        Me.GBKey.Location = New System.Drawing.Point(97, 95)
        Me.GBKey.Name = "GBKey"
        Me.GBKey.Size = New System.Drawing.Size(239, 55)
        Me.GBKey.TabIndex = 35
        Me.GBKey.TabStop = False
        Me.GBKey.Text = "Key file:"
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(172, 20)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(61, 23)
        Me.btnOpen.TabIndex = 27
        Me.btnOpen.Text = "Br&owse"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'txtLocation
        '
        Me.txtLocation.BackColor = System.Drawing.Color.White
        Me.txtLocation.Location = New System.Drawing.Point(6, 22)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(160, 20)
        Me.txtLocation.TabIndex = 26
        '
        'chkDisplay
        '
        Me.chkDisplay.AutoSize = True
        Me.chkDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplay.Location = New System.Drawing.Point(97, 70)
        Me.chkDisplay.Name = "chkDisplay"
        Me.chkDisplay.Size = New System.Drawing.Size(80, 17)
        Me.chkDisplay.TabIndex = 34
        Me.chkDisplay.Text = "Display key"
        Me.chkDisplay.UseVisualStyleBackColor = True
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(97, 44)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2.Size = New System.Drawing.Size(239, 20)
        Me.txtPassword2.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(46, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Confirm:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Private Key:"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.Location = New System.Drawing.Point(3, 168)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(356, 117)
        Me.lblDesc.TabIndex = 30
        Me.lblDesc.Text = resources.GetString("lblDesc.Text")
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassword1
        '
        Me.txtPassword1.Location = New System.Drawing.Point(97, 19)
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword1.Size = New System.Drawing.Size(239, 20)
        Me.txtPassword1.TabIndex = 29
        '
        'ROpt2
        '
        Me.ROpt2.AutoSize = True
        Me.ROpt2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ROpt2.Location = New System.Drawing.Point(201, 125)
        Me.ROpt2.Name = "ROpt2"
        Me.ROpt2.Size = New System.Drawing.Size(227, 22)
        Me.ROpt2.TabIndex = 11
        Me.ROpt2.TabStop = True
        Me.ROpt2.Text = "Decrypt a whole text document. "
        Me.ROpt2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(325, 39)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "This option allows you to decrypt a whole large text doucument." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can choose whether " & _
            "to create a new file to save the decrypted" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "text or replace the cipher text" & _
            " with the decrypted output."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(218, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(313, 39)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select this if you want to decrypt only a small amount of words or " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "some phrases.Th" & _
            "is is a good option if want to decrypt a short " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "message or other short-sized documents."
        '
        'ROpt1
        '
        Me.ROpt1.AutoSize = True
        Me.ROpt1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ROpt1.Location = New System.Drawing.Point(201, 54)
        Me.ROpt1.Name = "ROpt1"
        Me.ROpt1.Size = New System.Drawing.Size(267, 22)
        Me.ROpt1.TabIndex = 8
        Me.ROpt1.TabStop = True
        Me.ROpt1.Text = "Decypt sentence(s) or a group of words"
        Me.ROpt1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ROpt1.UseVisualStyleBackColor = True
        '
        'LblBanner
        '
        Me.LblBanner.AutoSize = True
        Me.LblBanner.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBanner.Location = New System.Drawing.Point(193, 16)
        Me.LblBanner.Name = "LblBanner"
        Me.LblBanner.Size = New System.Drawing.Size(313, 23)
        Me.LblBanner.TabIndex = 7
        Me.LblBanner.Text = "TALTAREN Crypt Text Decryption Wizard" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 367)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "© 2008-2014 Example Studio"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.banner
        Me.PictureBox1.Location = New System.Drawing.Point(6, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(181, 323)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'FrmDecrypt
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(591, 395)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmDecrypt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALTAREN Crypt - Text Decyption Wizard (Alpha build: 0.56.4.496)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GB_DocDecrypt.ResumeLayout(False)
        Me.GB_DocDecrypt.PerformLayout()
        Me.Sub_GBdoc_2.ResumeLayout(False)
        Me.Sub_GBdoc_2.PerformLayout()
        Me.Sub_GBdoc_1.ResumeLayout(False)
        Me.Sub_GBdoc_1.PerformLayout()
        Me.GB_PrivateKey.ResumeLayout(False)
        Me.GB_PrivateKey.PerformLayout()
        Me.GB_TextDecrypt.ResumeLayout(False)
        Me.GB_TextDecrypt.PerformLayout()
        Me.GBKey.ResumeLayout(False)
        Me.GBKey.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ROpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ROpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents LblBanner As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GB_PrivateKey As System.Windows.Forms.GroupBox
    Friend WithEvents ChkKey As System.Windows.Forms.CheckBox
    Friend WithEvents GBKey As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents chkDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents txtPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents GB_TextDecrypt As System.Windows.Forms.GroupBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents RTBOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GB_DocDecrypt As System.Windows.Forms.GroupBox
    Friend WithEvents Sub_GBdoc_2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Sub_GBdoc_1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSaveAs As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
