''' <summary>
''' MetaStock dates as MMS2Mom reads them: YYMMDD for the 1900s, CYYMMDD from 2000 on.
''' </summary>
Public Class MetaStockTest

    <Fact>
    Public Sub DateDiSeiESetteCifre()
        Assert.Equal("15/03/1998", MMS2Mom.MSSingle2Date(980315.0F))
        Assert.Equal("02/01/2005", MMS2Mom.MSSingle2Date(1050102.0F))
    End Sub

End Class
