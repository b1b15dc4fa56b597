' Calculation rules of rechenroutinen.vb that the sizing jobs rest on, called in this process.
Public Class RulesTests
    <Fact>
    Public Sub GasStateFactorsFollowTheGasLawAndAreReciprocal()
        Assert.Equal(0.5366, Oberfläche.rechenroutinen.Umrechnung_Norm_Betrieb(20, 2.026), 4)
        Assert.Equal(1.0, Oberfläche.rechenroutinen.Umrechnung_Norm_Betrieb(20, 5) * Oberfläche.rechenroutinen.Umrechnung_Betrieb_Norm(20, 5), 10)
        Assert.Equal(0.0, Oberfläche.rechenroutinen.Umrechnung_Norm_Betrieb(20, 0))
    End Sub

    <Fact>
    Public Sub InterpolationBetweenTwoPoints()
        Assert.Equal(150.0, Oberfläche.rechenroutinen.abrox(5, 0, 10, 100, 200))
        Assert.Equal(100.0, Oberfläche.rechenroutinen.abrox(5, 10, 10, 100, 200))
    End Sub
End Class
