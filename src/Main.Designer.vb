<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.LblBanner = New System.Windows.Forms.Label()
        Me.btnEncrypt = New System.Windows.Forms.Button()
        Me.btnDecrypt = New System.Windows.Forms.Button()
        Me.GB_File = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.btnEncryptFile = New System.Windows.Forms.Button()
        Me.btnDecryptFile = New System.Windows.Forms.Button()
        Me.GB_File.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblBanner
        '
        Me.LblBanner.AutoSize = True
        Me.LblBanner.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBanner.Location = New System.Drawing.Point(12, 9)
        Me.LblBanner.Name = "LblBanner"
        Me.LblBanner.Size = New System.Drawing.Size(146, 23)
        Me.LblBanner.TabIndex = 0
        Me.LblBanner.Text = "TALTAREN Crypt"
        '
        'btnEncrypt
        '
        Me.btnEncrypt.Location = New System.Drawing.Point(16, 45)
        Me.btnEncrypt.Name = "btnEncrypt"
        Me.btnEncrypt.Size = New System.Drawing.Size(140, 30)
        Me.btnEncrypt.TabIndex = 1
        Me.btnEncrypt.Text = "&Encrypt text..."
        Me.btnEncrypt.UseVisualStyleBackColor = True
        '
        'btnDecrypt
        '
        Me.btnDecrypt.Location = New System.Drawing.Point(166, 45)
        Me.btnDecrypt.Name = "btnDecrypt"
        Me.btnDecrypt.Size = New System.Drawing.Size(140, 30)
        Me.btnDecrypt.TabIndex = 2
        Me.btnDecrypt.Text = "&Decrypt text..."
        Me.btnDecrypt.UseVisualStyleBackColor = True
        '
        'GB_File
        '
        Me.GB_File.Controls.Add(Me.Label1)
        Me.GB_File.Controls.Add(Me.txtKey)
        Me.GB_File.Controls.Add(Me.btnEncryptFile)
        Me.GB_File.Controls.Add(Me.btnDecryptFile)
        Me.GB_File.Location = New System.Drawing.Point(16, 85)
        Me.GB_File.Name = "GB_File"
        Me.GB_File.Size = New System.Drawing.Size(290, 85)
        Me.GB_File.TabIndex = 3
        Me.GB_File.TabStop = False
        Me.GB_File.Text = "Encrypt or decrypt a whole file:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Key:"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(40, 19)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtKey.Size = New System.Drawing.Size(244, 20)
        Me.txtKey.TabIndex = 1
        '
        'btnEncryptFile
        '
        Me.btnEncryptFile.Location = New System.Drawing.Point(40, 50)
        Me.btnEncryptFile.Name = "btnEncryptFile"
        Me.btnEncryptFile.Size = New System.Drawing.Size(119, 23)
        Me.btnEncryptFile.TabIndex = 2
        Me.btnEncryptFile.Text = "Encrypt a &file..."
        Me.btnEncryptFile.UseVisualStyleBackColor = True
        '
        'btnDecryptFile
        '
        Me.btnDecryptFile.Location = New System.Drawing.Point(165, 50)
        Me.btnDecryptFile.Name = "btnDecryptFile"
        Me.btnDecryptFile.Size = New System.Drawing.Size(119, 23)
        Me.btnDecryptFile.TabIndex = 3
        Me.btnDecryptFile.Text = "Decrypt a f&ile..."
        Me.btnDecryptFile.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 182)
        Me.Controls.Add(Me.GB_File)
        Me.Controls.Add(Me.btnDecrypt)
        Me.Controls.Add(Me.btnEncrypt)
        Me.Controls.Add(Me.LblBanner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TALTAREN Crypt"
        Me.GB_File.ResumeLayout(False)
        Me.GB_File.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBanner As System.Windows.Forms.Label
    Friend WithEvents btnEncrypt As System.Windows.Forms.Button
    Friend WithEvents btnDecrypt As System.Windows.Forms.Button
    Friend WithEvents GB_File As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents btnEncryptFile As System.Windows.Forms.Button
    Friend WithEvents btnDecryptFile As System.Windows.Forms.Button
End Class
