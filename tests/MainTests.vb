Public Class MainTests
    Implements IDisposable

    ReadOnly File As String = Path.GetTempFileName()
    ReadOnly Original As Byte() = Enumerable.Range(0, 300).Select(Function(i) CByte(i Mod 256)).ToArray()

    Sub New()
        IO.File.WriteAllBytes(File, Original)
        Forms.Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        IO.File.Delete(File)
    End Sub

    <Fact>
    Sub FileEncryptedWithTheKeyIsDecryptedBackToItsBytes()
        Forms.Main.txtKey.Text = "a file key of 22 chars"
        Assert.Equal({"Operations completed successfully."}, Click(Forms.Main.btnEncryptFile, File))
        Assert.NotEqual(Original, IO.File.ReadAllBytes(File))
        Assert.Equal({"Operations completed successfully."}, Click(Forms.Main.btnDecryptFile, File))
        Assert.Equal(Original, IO.File.ReadAllBytes(File))
    End Sub

    <Fact>
    Sub WrongKeyIsReportedAndLeavesTheFile()
        Forms.Main.txtKey.Text = "a file key of 22 chars"
        Click(Forms.Main.btnEncryptFile, File)
        Dim encrypted = IO.File.ReadAllBytes(File)
        Forms.Main.txtKey.Text = "another file key, 25 chars"
        Assert.Equal({"Invalid Private Key used. Please check your Key."}, Click(Forms.Main.btnDecryptFile, File))
        Assert.Equal(encrypted, IO.File.ReadAllBytes(File))
    End Sub

    <Fact>
    Sub ShortKeyIsReportedAndLeavesTheFile()
        Forms.Main.txtKey.Text = "fifteen chars.."
        Assert.Equal({"The Key must be at least 16 characters long."}, Click(Forms.Main.btnEncryptFile, File))
        Assert.Equal(Original, IO.File.ReadAllBytes(File))
    End Sub
End Class
