''' <summary>BitwiseFunctions' bit helpers, msg_GET and the embedded seven-segment font.</summary>
Public Class HelperTests

    <Fact>
    Public Sub BitHelpersGiveWhatTheirCommentsSay()
        ' 5 is 101 in binary, and 101 XOR 010 = 111, which is 7. Reading Gray 101 back over 3 bits
        ' gives 1, 1 XOR 0 = 1, 1 XOR 1 = 0, which is 110, or 6.
        Assert.Equal(7, HR820_SW.BitwiseFunctions.BinToGray(5))
        Assert.Equal(6, HR820_SW.BitwiseFunctions.GrayToBin(5, 3))
        ' Only the low NumBit bits are decoded.
        Assert.Equal(5, HR820_SW.BitwiseFunctions.GrayToBin(7 Or 16, 3))
        Assert.Equal(200, HR820_SW.BitwiseFunctions.GrayToBin(HR820_SW.BitwiseFunctions.BinToGray(200), 8))
        Assert.Equal("0 0 0 0 0 1 0 1 ", HR820_SW.BitwiseFunctions.BinaryToString(5))
        ' &H1FF has nine bits set, but only the low eight are written.
        Assert.Equal("1 1 1 1 1 1 1 1 ", HR820_SW.BitwiseFunctions.BinaryToString(&H1FF))
        Assert.Equal(HR820_SW.Messaggi.msg_ENC_NOT_CONNECTED(2), HR820_SW.BitwiseFunctions.msg_GET(2))
    End Sub

    <Fact>
    Public Sub CustomFontComesFromTheEmbeddedResource()
        Using font = HR820_SW.CustomFont.GetInstance(20, FontStyle.Regular)
            Assert.Equal("DSEG7 Classic", font.FontFamily.Name)
            Assert.Equal(20, font.Size)
        End Using
    End Sub
End Class
