Imports PROBE_GATEWAY

''' <summary>The conversions every reading rests on.</summary>
Public Class RulesTests
    <Fact>
    Public Sub TwoReplyBytesMakeOneCount()
        ' B2I goes through binoctal and OctToBin: each octal digit must come back as its own three bits.
        Assert.Equal(4660L, Module1.B2I(&H12, &H34))
        Assert.Equal(65535L, Module1.B2I(255, 255))
        Assert.Equal(256L, Module1.B2I(1, 0))
    End Sub

    <Fact>
    Public Sub TwoPointCalibrationGivesTheLineThroughBothPoints()
        ' AD values 370 at 17.5 in and 2555 at 126.75 in: 20 counts an inch from an offset of 20, as UpdateScreen
        ' reads them back, inches = (count - b) / a.
        Dim a = Module1.CalA(370, 2555)
        Dim b = Module1.CalB(370, 2555)
        Assert.Equal(20.0F, a, 3)
        Assert.Equal(20.0F, b, 2)
        Assert.Equal(126.75F, (2555 - b) / a, 2)
    End Sub
End Class
