''' <summary>
''' Encrypts text into a chain of '#'-terminated decimal numbers and reverses it, with a symbol
''' substitution on top. Encrypt turns each character code into its binary digits read as a decimal,
''' shifts it by the shared TokenKeys times a length-based key, and divides by a countdown; Decrypt
''' undoes both steps and reports a mismatched key through InvalidKey. CreateKey sets TokenKeys,
''' which is 1 until then, and both directions must use the same value. Mask swaps the digits, '.'
''' and '#' of Encrypt's output for symbols and UnMask maps them back, so the order is Encrypt then
''' Mask, and UnMask then Decrypt.
''' </summary>
Module TALTAREN_Crypt
    ''' <summary>
    ''' Set by CreateKey and read by both Encrypt and Decrypt; a cipher only decrypts under the
    ''' value it was encrypted with.
    ''' </summary>
    Dim TokenKeys As Integer = 1
    ''' <summary>
    ''' Reset at the start of each Decrypt and set True when a decoded value is not made of binary
    ''' digits; read through IsKeyInvalid.
    ''' </summary>
    Dim InvalidKey As Boolean = False
    Function IsKeyInvalid() As Boolean
        Return InvalidKey
    End Function
    ''' <summary>
    ''' Inverse of Mask: each symbol goes back to its digit, '.' or '#', and any character outside
    ''' the table is dropped.
    ''' </summary>
    Function UnMask(Cipher As String) As String
        Dim _Cipher As String
        Dim _Array(Cipher.Length) As String
        Dim I As Integer = 0
        'DEcryption Separator
        For Each c As Char In Cipher
            If c = "ή" Then
                _Array(I) = "0"
                I = I + 1
            ElseIf c = "Ⱡ" Then
                _Array(I) = "1"
                I = I + 1
            ElseIf c = "◊" Then
                _Array(I) = "2"
                I = I + 1
            ElseIf c = "ⱷ" Then
                _Array(I) = "3"
                I = I + 1
            ElseIf c = "┐" Then
                _Array(I) = "4"
                I = I + 1
            ElseIf c = "§" Then
                _Array(I) = "5"
                I = I + 1
            ElseIf c = "ꜗ" Then
                _Array(I) = "6"
                I = I + 1
            ElseIf c = "└" Then
                _Array(I) = "7"
                I = I + 1
            ElseIf c = "ⱴ" Then
                _Array(I) = "8"
                I = I + 1
            ElseIf c = "┌" Then
                _Array(I) = "9"
                I = I + 1
            ElseIf c = "ὺ" Then
                _Array(I) = "."
                I = I + 1
            ElseIf c = "□" Then
                _Array(I) = "#"
                I = I + 1
            End If
        Next
        For Each k As String In _Array
            _Cipher = _Cipher + k
        Next
        Return _Cipher
    End Function
    ''' <summary>
    ''' Characters other than digits, '.' and '#' are dropped, so only output made of these twelve
    ''' characters survives a Mask and UnMask round trip.
    ''' </summary>
    Function Mask(Cipher As String) As String
        Dim _Cipher As String
        Dim _Array(Cipher.Length) As String
        Dim I As Integer = 0

        'Encryption Separator

        If FrmEncrypt.Visible = True Then
            With FrmEncrypt
                .lblProgress.Text = "Masking cipher..."
                .ProgBar.Style = ProgressBarStyle.Marquee
                .ProgBar.MarqueeAnimationSpeed = 200
            End With
        End If
        For Each c As Char In Cipher
            If c = "0" Then
                _Array(I) = "ή"
                I = I + 1
            ElseIf c = "1" Then
                _Array(I) = "Ⱡ"
                I = I + 1
            ElseIf c = "2" Then
                _Array(I) = "◊"
                I = I + 1
            ElseIf c = "3" Then
                _Array(I) = "ⱷ"
                I = I + 1
            ElseIf c = "4" Then
                _Array(I) = "┐"
                I = I + 1
            ElseIf c = "5" Then
                _Array(I) = "§"
                I = I + 1
            ElseIf c = "6" Then
                _Array(I) = "ꜗ"
                I = I + 1
            ElseIf c = "7" Then
                _Array(I) = "└"
                I = I + 1
            ElseIf c = "8" Then
                _Array(I) = "ⱴ"
                I = I + 1
            ElseIf c = "9" Then
                _Array(I) = "┌"
                I = I + 1
            ElseIf c = "." Then
                _Array(I) = "ὺ"
                I = I + 1
            ElseIf c = "#" Then
                _Array(I) = "□"
                I = I + 1
            End If
        Next
        For Each k As String In _Array
            _Cipher = _Cipher + k
        Next
        If FrmEncrypt.Visible = True Then
            With FrmEncrypt
                .lblProgress.Text = "Operations completed successfully"
                .ProgBar.Style = ProgressBarStyle.Continuous
                .ProgBar.Value = 100
            End With
        End If
        Return _Cipher
    End Function
    ''' <summary>
    ''' Returns "Yes" only when the dialog closes with DialogResult.Yes; any other close gives
    ''' Nothing.
    ''' </summary>
    Function Message(ByVal msg As String, ByVal title As String, ByVal type As String) As String
        'Show the message in the DortaVik Form
        Dim response As String
        With FrmMsg
            .Message(title, type, msg)
            If .ShowDialog() = DialogResult.Yes Then
                response = "Yes"
            Else
                response = Nothing
            End If
        End With
        Return response
    End Function
    ''' <summary>
    ''' Each '#' ends one number, so _len equals the count of encrypted characters; text after the
    ''' last '#' is collected but never decoded.
    ''' </summary>
    Function Decrypt(Cipher As String) As String
        Dim _Array(Cipher.Length) As String
        Dim _len As Integer = 0
        Dim pos As Integer = 0, _char As String
        InvalidKey = False
        'Separate (Modulo mark) encrypted unicode character numbers from cipher 
        'text and remove #
        For Each ci As Char In Cipher
            If ci <> "#" Then
                _Array(pos) = _Array(pos) & ci
            Else
                pos = pos + 1
                _len = _len + 1
            End If
        Next
        'Obtains the Key for the decryption process   
        Dim _Key As Double = 0.1 * _len
        ' Counts down from _len like the divisor Encrypt used at the same position, so multiplying
        ' by it undoes that division.
        Dim Remaining = _len
        Dim Ascii(_len - 1) As Char, _Number As Integer

        'Decryption Loop
        For I = 0 To _len - 1
            'Multiply(Unicode character number contained in the array)*Remaining- tokenkey*Key
            _Number = _Array(I) * Remaining - TokenKeys * _Key
            ' A matching key yields only 0s and 1s; any other digit or a minus sign stops decoding
            ' with Nothing and InvalidKey set.
            If InStr(_Number, 2) Or InStr(_Number, "-") Or InStr(_Number, 3) _
            Or InStr(_Number, 4) Or InStr(_Number, 5) Or InStr(_Number, 6) _
            Or InStr(_Number, 7) Or InStr(_Number, 8) Or InStr(_Number, 9) Then
                InvalidKey = True
                Return Nothing
            End If
            'Convert the (Result) from binary to decimal
            Dim _bin As Integer = Bin_To_Dec(_Number)
            'Convert unicode character number to character and modify array
            Ascii(I) = Chr(_bin)
            Remaining = Remaining - 1
        Next
        'Return deciphered text
        For m = 0 To Ascii.Length - 1
            _char = _char & Ascii(m)
        Next
        Return _char
    End Function
    Function Encrypt(Text As String) As String
        Dim _Array() As Char = Text.ToCharArray
        Dim _num As Integer
        Dim Number(Text.Length - 1) As String, Counter As Integer = 0
        ' A tenth of the text length, which Decrypt rebuilds by counting the '#' marks.
        Dim _Key As Double = 0.1 * Number.Length
        Dim _Coded As String, Remaining As Integer = Number.Length

        'Encryption Loop      
        For Each c As Char In _Array
            'Convert to binary
            _num = Dec_To_Bin(Asc(c))
            'Add(unicode character number (binary)+ tokenkey*key), divide by Remaining and(Modulo mark)
            Number(Counter) = ((_num + TokenKeys * _Key) / Remaining) & "#"
            Counter = Counter + 1
            'Value of "Key" substrated in every cycle
            Remaining = Remaining - 1
            ' Shown only while the document group box is visible; the bar holds the percentage of
            ' characters done.
            If FrmEncrypt.GB_DocEncrypt.Visible = True Then
                FrmEncrypt.ProgBar.Value = (Counter / Text.Length) * 100
                FrmEncrypt.lblProgress.Text = "Encrypting (" & Counter & " of " & Text.Length & ") Characters"
            End If
        Next
        For Each Num As String In Number
            'returns Encrypted Text
            _Coded = _Coded & Num
        Next
        Return _Coded
    End Function
    ''' <summary>
    ''' Sets TokenKeys and returns True, or shows an error and returns False, leaving TokenKeys
    ''' unchanged.
    ''' </summary>
    Function CreateKey(Text As String) As Boolean
        Dim TotalKey As Integer = 0, L As Integer = 0
        Dim _Array(Text.Length) As Integer
        'Convert the unicode character numbers of the chars to binary
        For Each c As Char In Text
            _Array(L) = Dec_To_Bin(Asc(c))
            L = L + 1
        Next
        Try
            For I = 0 To Text.Length
                If I = 0 Then
                    TotalKey = (_Array(I) + _Array(I + 1))
                    I = I + 1
                ElseIf I = Text.Length Then
                    ' Reached only when Text.Length is even, where _Array(I) is the spare slot
                    ' holding 0.
                    TotalKey = (TotalKey - _Array(I))
                Else
                    TotalKey = TotalKey + (_Array(I) / 4) * 2
                    I = I + 1
                End If
            Next
        Catch ex As Exception
            ' Reached for empty text, where _Array(1) does not exist, or when the sum overflows an
            ' Integer.
            Message("An error occured while processing your key. Please choose another.", "TALTAREN Crypt - Processing Error", "error")
            Return False
        End Try
        TokenKeys = TotalKey
        Return True
    End Function
    ''' <summary>
    ''' Codes of 1024 and above give eleven or more digits, beyond the Integer range, so CInt
    ''' throws.
    ''' </summary>
    Function Dec_To_Bin(Number As Integer) As Integer
        'The binary digits of the number, read as a decimal number (97 -> 1100001)
        Return CInt(Convert.ToString(Number, 2))
    End Function
    ''' <summary>
    ''' Throws if Binary contains a digit other than 0 or 1; Decrypt rules those out before calling.
    ''' </summary>
    Function Bin_To_Dec(Binary As Integer) As Integer
        'Reads the decimal digits as binary digits (1100001 -> 97)
        Return Convert.ToInt32(CStr(Binary), 2)
    End Function
End Module
