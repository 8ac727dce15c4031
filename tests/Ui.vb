' The program's forms share module state and default instances: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user does: clicks buttons and answers the modal dialogs
''' (FrmMsg, WARNING_MessageBox, ExitQuestion) that a click shows.
''' </summary>
Friend Module Ui
    Function Forms() As DortaVik.My.MyProject.MyForms
        Return DortaVik.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Clicks the button and answers each dialog it shows with the next answer (True: BtnExit,
    ''' the Yes or OK button; False: No; OK once the answers run out). Returns the dialogs' messages.
    ''' </summary>
    Function Click(button As Button, ParamArray answers() As Boolean) As List(Of String)
        Dim shown As New List(Of String)
        Dim dialogs() As FrmMsg = {Forms.FrmMsg, Forms.WARNING_MessageBox, Forms.ExitQuestion}
        Dim answer As EventHandler =
            Sub(sender, e)
                Dim dialog = CType(sender, FrmMsg)
                If Not dialog.Visible Then Return
                shown.Add(dialog.lblMsg.Text)
                Dim yes = shown.Count > answers.Length OrElse answers(shown.Count - 1)
                Dim choice = If(yes, dialog.BtnExit, dialog.BtnNo)
                dialog.BeginInvoke(Sub() choice.PerformClick())
            End Sub
        For Each dialog In dialogs
            AddHandler dialog.VisibleChanged, answer
        Next
        Try
            button.PerformClick()
        Finally
            For Each dialog In dialogs
                RemoveHandler dialog.VisibleChanged, answer
            Next
        End Try
        Return shown
    End Function

    ''' <summary>
    ''' Clicks the button and, in the file dialog that it opens, types the file's path and clicks
    ''' Open; answers the message dialogs that follow as Click does.
    ''' </summary>
    Function Click(button As Button, file As String, ParamArray answers() As Boolean) As List(Of String)
        Dim choose As EventHandler =
            Sub(sender, e)
                Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f.AcceptButton Is Button AndAlso f.Controls.OfType(Of ComboBox).Any(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown))
                If dialog Is Nothing OrElse Not dialog.Visible Then Return
                dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                dialog.AcceptButton.PerformClick()
            End Sub
        AddHandler Application.Idle, choose
        Try
            Return Click(button, answers)
        Finally
            RemoveHandler Application.Idle, choose
        End Try
    End Function

    ''' <summary>Closes every open form, so that the next test starts from a new main window.</summary>
    Sub CloseAll()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
    End Sub
End Module
