''' <summary>The model rules of Module1 that the stand and simulation jobs rest on.</summary>
Public Class Module1Tests

    <Fact>
    Public Sub IndiceDeSitioYAlturaDominanteSonInversas()
        ' S projects Ho at age T to the reference age; Hod from the site index gives Ho back.
        For modelo As Short = 0 To 5
            Dim s As Single = Module1.S(CStr(modelo), 14, 15)
            Assert.True(s > 0)
            Assert.Equal(14.0, Module1.Hod(modelo, 0, 15, s, 0), 2)
        Next
        Assert.Equal(0.0F, Module1.S("9", 14, 15))
    End Sub

    <Fact>
    Public Sub AreaBasimetricaPorModelo()
        ' Pinus radiata: Gi is linear in t, S and N.
        Assert.Equal(-52.23 + 2.676 * 15 + 1.306 * 20 + 0.01008 * 1400, Module1.Gi(0, 15, 14, 1400, 20), 3)
        Assert.Equal(0.0F, Module1.Gi(9, 15, 14, 1400, 20))
    End Sub

    <Fact>
    Public Sub MortalidadSoloSinClaraYConLaOpcion()
        ' Quercus loses 1.533 % a year; without the option, or after a thinning (ttuc < 900), N stays.
        Assert.Equal(1000 * Math.Exp(-0.01533 * 10), Module1.Mortalidade(5, 1000, 20, 30, 15, 20, True, 920), 1)
        Assert.Equal(1000.0F, Module1.Mortalidade(5, 1000, 20, 30, 15, 20, False, 920))
        Assert.Equal(1000.0F, Module1.Mortalidade(5, 1000, 20, 30, 15, 20, True, 3))
        ' Pinus radiata: the same age gives N back, a later one fewer trees.
        Assert.Equal(1400.0, Module1.Mortalidade(0, 1400, 20, 20, 20, 20, True, 920), 0)
        Assert.True(Module1.Mortalidade(0, 1400, 20, 21, 20, 20, True, 920) < 1400)
    End Sub

    <Fact>
    Public Sub Round2TruncaACifrasSignificativas()
        Assert.Equal(1200.0F, Module1.Round2(1234.5, 2))
        Assert.Equal(-1200.0F, Module1.Round2(-1234.5, 2))
        Assert.Equal(0.0F, Module1.Round2(0, 3))
    End Sub

    <Fact>
    Public Sub DiametroDominanteDeLosCienMayores()
        Dim t As New DataTable
        t.Columns.Add("CD", GetType(Single))
        t.Columns.Add("N", GetType(Single))
        t.Rows.Add(40.5, 60)
        t.Rows.Add(30.5, 80)
        t.Rows.Add(20.5, 500)
        Dim dv As New DataView(t, "", "CD DESC", DataViewRowState.CurrentRows)
        ' 60 trees of 40.5 and the 40 largest of class 30.5 make the hundred.
        Assert.Equal((60 * 40.5 + 40 * 30.5) / 100, Module1.Ddom(dv), 3)
    End Sub

    <Fact>
    Public Sub TarifaYEdadLimitePorModelo()
        Assert.Equal(0.00004851 * 30 ^ 1.883 * 20 ^ 1.004, Module1.TarifaV(0, 30, 20), 4)
        Assert.Equal(0.0F, Module1.TarifaV(9, 30, 20))
        Assert.Equal(140S, Module1.EdadLimite(1))
        Assert.Equal(150S, Module1.EdadLimite(5))
        Assert.Equal(70S, Module1.EdadLimite(9))
    End Sub

End Class
