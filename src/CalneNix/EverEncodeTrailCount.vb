''' <summary>
''' Scrambles text one character at a time by XOR-ing each character code with 3. TurnEncode and
''' TurnUncode both pass single characters of the trimmed input to StringEnDeCodecn, so one
''' operation serves both directions.
''' </summary>
Public Class EverEncodeTrailCount
    Public Shared Function TurnEncode(ByVal FormCode As String) As String
        'This Function turn string orign FormCode to Encode.
        Dim i As Integer
        Dim MaxLen As Integer
        Dim EncodeStr As String
        ' The loop walks the trimmed text. An empty or all-space input skips it, and the function
        ' returns Nothing.
        MaxLen = Len(Trim(FormCode))
        For i = 1 To MaxLen
            EncodeStr = EncodeStr + StringEnDeCodecn(Mid(Trim(FormCode), i, 1))
        Next
        Return EncodeStr
    End Function

    Public Shared Function TurnUncode(ByVal FormCode As String) As String
        'This Function turn string orign FormCode to Encode.
        Dim i As Integer
        Dim MaxLen As Integer
        Dim UncodeStr As String
        MaxLen = Len(FormCode)
        For i = 1 To MaxLen
            UncodeStr = UncodeStr + StringEnDeCodecn(Mid(Trim(FormCode), i, 1))
        Next
        Return UncodeStr
    End Function

    Public Shared Function StringEnDeCodecn(ByVal strSource As String) As String
        Dim strASC As String
        Dim lngASC As Long
        Dim strXOR As String
        Dim i As Integer
        Dim maxLength As Integer
        Dim j As Integer
        Dim maxLengthJ As Integer
        maxLength = Len(strSource)
        For i = 1 To maxLength
            strASC = Mid(strSource, i, 1)
            lngASC = Asc(strASC)
            ' Example: 'A' (65) Xor 3 = 66, which gives 'B'.
            lngASC = lngASC Xor 3
            strXOR = strXOR & Chr(lngASC)
        Next
        ' For a one-character input, "?" comes only from '<' (60 Xor 3 = 63), and then the input
        ' character is kept unchanged.
        If strXOR = "?" Then
            strXOR = ""
            maxLengthJ = Len(strSource)
            For j = 1 To maxLengthJ
                strASC = Mid(strSource, j, 1)
                lngASC = Asc(strASC)
                strXOR = strXOR & Chr(lngASC)
            Next
        End If

        Return strXOR
    End Function
End Class
