Module EncryptionModule

    ''' <summary>
    ''' The data files hold one encoded record a line. Each character becomes four hex digits of
    ''' its code mixed with this key, so an encoded line holds no line break, comma or quote.
    ''' </summary>
    Private Const EncryptionKey As Integer = &H5A3C

    Public Function EncryptString(ByVal PlainText As String) As String
        Dim Encoded As New System.Text.StringBuilder
        For Each Letter As Char In PlainText
            Encoded.Append(Hex(AscW(Letter) Xor EncryptionKey).PadLeft(4, "0"c))
        Next
        Return Encoded.ToString
    End Function

    ''' <summary>
    ''' WriteLine puts double quotes round what it writes and LineInput keeps them, so they are
    ''' dropped before the line is decoded.
    ''' </summary>
    Public Function DecryptString(ByVal EncodedText As String) As String
        EncodedText = EncodedText.Trim(""""c)
        Dim Plain As New System.Text.StringBuilder
        For Position As Integer = 0 To EncodedText.Length - 4 Step 4
            Plain.Append(ChrW(Convert.ToInt32(EncodedText.Substring(Position, 4), 16) Xor EncryptionKey))
        Next
        Return Plain.ToString
    End Function

End Module
