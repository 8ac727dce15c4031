''' <summary>
''' The program's message dialog, shown through TALTAREN_Crypt.Message. A "question" offers Yes
''' (BtnExit, whose caption the caller sets) and No; "error" and "info" offer one OK button.
''' </summary>
Public Class FrmMsg
    Public Sub Message(ByVal title As String, ByVal type As String, ByVal msg As String)
        Text = title
        lblMsg.Text = msg
        BtnNo.Visible = (type = "question")
        If type = "question" Then
            BtnExit.DialogResult = DialogResult.Yes
            PicIcon.Image = SystemIcons.Question.ToBitmap
        Else
            BtnExit.Text = "&OK"
            BtnExit.DialogResult = DialogResult.OK
            PicIcon.Image = If(type = "error", SystemIcons.Error, SystemIcons.Information).ToBitmap
        End If
    End Sub
End Class
