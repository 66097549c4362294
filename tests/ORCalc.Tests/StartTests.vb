Public Class StartTests
    <Fact>
    Public Sub NewFileHasTwelveFuels()
        Dim f = NewFile(True, True)
        Assert.Equal("District Cooling", f.ConversionFactors.FindNamefromID(11))
    End Sub
End Class
