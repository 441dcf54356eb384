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

End Class
