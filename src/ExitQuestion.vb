''' <summary>
''' Asked by Back on the text page of both wizards while there is output: No keeps the page.
''' </summary>
Public Class ExitQuestion
    Inherits FrmMsg

    Public Sub New()
        Message("TALTAREN Crypt - Confirm Action", "question", "Going back clears the input and the output of this page." & vbCrLf & vbCrLf & "Do you want to leave this page and discard the output?")
    End Sub
End Class
