Imports it.anit.base

Public Class UtilTest
    <Fact>
    Public Sub MeseAccettaZeroEDaNomiItaliani()
        Assert.Equal("", anitUtil.mese(0))
        Assert.Equal("Gen", anitUtil.mese(1).Substring(0, 3))
        Assert.Equal("Dicembre", anitUtil.mese(12))
    End Sub
End Class
