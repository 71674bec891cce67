''' <summary>
''' Converts integers between binary and Gray code, formats the low eight bits as text, and returns
''' the not-connected message for a language index.
''' </summary>
Module BitwiseFunctions

    '****** Bitwise Functions
    Public Function BinToGray(ByVal Bin As Integer) As Integer
        Return ((Bin >> 1) Xor Bin)
    End Function
    Public Function GrayToBin(ByVal Gray As Integer, ByVal NumBit As Integer) As Integer
        Dim n As Integer = Gray And Math.Pow(2, NumBit - 1)

        For i As Integer = NumBit - 2 To 0 Step -1
            ' Bits are rebuilt from the top down, each one being its Gray bit XOR the bit above
            ' it; for example, Gray 3 with NumBit 3 yields 2.
            n = n Or ((Gray Xor (n >> 1)) And (Math.Pow(2, i)))
        Next
        Return n
    End Function
    Public Function BinaryToString(ByVal Bin As Integer) As String
        Dim tmpstr As String = ""
        For b As Integer = 0 To 7
            tmpstr = ((Bin >> b) And &H1) & " " & tmpstr
        Next
        Return tmpstr
    End Function

    Public Function msg_GET(ByVal language As Integer)
        Return msg_ENC_NOT_CONNECTED(language)
    End Function

End Module
