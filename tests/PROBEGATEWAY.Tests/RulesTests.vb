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
End Class
