Imports System.IO, System.Text, System.Security.Cryptography
Module TALTAREN_ENCRYPT_DECRYPT
    Const Salt = "ENSI"

    Public Function DecryptBytes(ByVal cipher As Byte(), ByVal Password As String, ByVal Salt As String, ByVal HashAl As String, ByVal PasswordIterations As Integer, ByVal InitialVector As String, ByVal Keysize As Integer) As Byte()
        Dim PasswordDeriveBytes As Security.Cryptography.PasswordDeriveBytes
        Dim plainText As Byte() = New Byte() {Nothing}
        Dim SaltValueBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Salt)
        Dim InitialVectorBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(InitialVector)
        PasswordDeriveBytes = New Security.Cryptography.PasswordDeriveBytes(Password, SaltValueBytes, HashAl, PasswordIterations)
        Dim KeyBytes As Byte() = PasswordDeriveBytes.GetBytes(CInt(Keysize / 8))
        Dim SymmetricKey As System.Security.Cryptography.RijndaelManaged = New System.Security.Cryptography.RijndaelManaged
        With SymmetricKey
            .Mode = Security.Cryptography.CipherMode.CBC
        End With
        plainText = New Byte(cipher.Length) {}
        Dim memoryStream As System.IO.MemoryStream = New System.IO.MemoryStream(cipher)
        Dim decryptor As Security.Cryptography.ICryptoTransform = New Security.Cryptography.RijndaelManaged().CreateDecryptor(KeyBytes, InitialVectorBytes)
        Dim cryptoStream As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, decryptor, System.Security.Cryptography.CryptoStreamMode.Read)
        Dim decryptedByteCount As Integer = cryptoStream.Read(plainText, 0, plainText.Length - 1)
        ReDim Preserve plainText(decryptedByteCount - 1)
        memoryStream.Close()
        cryptoStream.Close()
        Return plainText
    End Function

    Public Function EncryptBytes(ByVal plain As Byte(), ByVal Password As String, ByVal Salt As String, ByVal HashAl As String, ByVal PasswordIterations As Integer, ByVal InitialVector As String, ByVal Keysize As Integer) As Byte()
        Dim PasswordDeriveBytes As Security.Cryptography.PasswordDeriveBytes
        Dim cipher As Byte() = New Byte() {Nothing}
        Try
            Dim SaltValueBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(Salt)
            Dim InitialVectorBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(InitialVector)
            PasswordDeriveBytes = New System.Security.Cryptography.PasswordDeriveBytes(Password, SaltValueBytes, HashAl, PasswordIterations)
            Dim KeyBytes As Byte() = PasswordDeriveBytes.GetBytes(CInt(Keysize / 8))
            Dim SymmetricKey As System.Security.Cryptography.RijndaelManaged = New System.Security.Cryptography.RijndaelManaged
            With SymmetricKey
                .Mode = System.Security.Cryptography.CipherMode.CBC
            End With
            cipher = New Byte(plain.Length) {}
            Dim memoryStream As System.IO.MemoryStream = New System.IO.MemoryStream
            Dim encryptor As System.Security.Cryptography.ICryptoTransform = SymmetricKey.CreateEncryptor(KeyBytes, InitialVectorBytes)
            Dim cryptoStream As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(memoryStream, encryptor, System.Security.Cryptography.CryptoStreamMode.Write)
            cryptoStream.Write(plain, 0, plain.Length)
            cryptoStream.FlushFinalBlock()
            cipher = memoryStream.ToArray
            memoryStream.Close()
            cryptoStream.Close()
        Catch : End Try
        Return cipher
    End Function

    Public Sub ENCRYPT(ByVal file As String, ByVal key As Byte())
        Using Stream As New BinaryReader(IO.File.OpenRead(file))
            Dim ENC As Byte() = New Byte() {}
            Dim Plain As Byte() = New Byte() {}
            Dim Offset As Integer = 3
            Dim Rd As New Random
            Rd.NextBytes(Plain)

            ReDim Plain(1 + Stream.BaseStream.Length + Offset)
            Stream.Read(Plain, Offset, Stream.BaseStream.Length)
            Stream.Close()

            IO.File.WriteAllBytes(file, EncryptBytes(Plain, System.Text.Encoding.Default.GetString(key), Salt, "SHA1", 2, System.Text.Encoding.Unicode.GetString(key).Substring(0, 16), 256))
        End Using
    End Sub

    Public Sub DECRYPT(ByVal file As String, ByVal key As Byte())
        Using Stream As New BinaryReader(IO.File.OpenRead(file))
            Dim ENC As Byte() = New Byte() {}
            ReDim ENC(Stream.BaseStream.Length - 1)
            Stream.Read(ENC, 0, Stream.BaseStream.Length)
            Stream.Close()
            Dim deCryp() As Byte = DecryptBytes(ENC, Encoding.Default.GetString(key), Salt, "SHA1", 2, Encoding.Unicode.GetString(key).Substring(0, 16), 256)
            'Drop the 3 leading and the 2 trailing bytes that ENCRYPT puts around the data
            Array.Copy(deCryp, 3, deCryp, 0, deCryp.Length - 5)
            ReDim Preserve deCryp(deCryp.Length - 6)
            IO.File.WriteAllBytes(file, deCryp)
        End Using
    End Sub
End Module
