''' <summary>
''' Asked by CheckPass in both wizards for a key of 6 to 19 characters: Yes goes on with the key.
''' </summary>
Public Class WARNING_MessageBox
    Inherits FrmMsg

    Public Sub New()
        Message("TALTAREN Crypt - Short Key", "question", "The key you've provided is shorter than 20 characters. Keys of 20 or more characters are stronger." & vbCrLf & vbCrLf & "Do you want to go on with this key?")
    End Sub
End Class
