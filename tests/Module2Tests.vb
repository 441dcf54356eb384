''' <summary>Module2's report builders on a small project read through Evolucion.xsd.</summary>
Public Class Module2Tests

    ''' <summary>
    ''' Builds one stand at age 15 with two diameter classes, 12.5 and 17.5 cm, under it. Each class
    ''' row reads e's Id_Evolucion only after e has been added, so the link uses the key that e
    ''' holds once it is in the table.
    ''' </summary>
    Private Function Proyecto() As DataSet
        Dim ds As DataSet = LeeProyecto()
        Dim e As DataRow = ds.Tables("Evolucion").NewRow
        e("Id_Rodal") = 1 : e("Edad") = 15 : e("Ho") = 14 : e("N") = 1400 : e("G") = 30 : e("S") = 20
        e("Dg") = 16.5 : e("V") = 180 : e("Vt") = 180 : e("P") = 90 : e("C") = 45 : e("filtro") = True
        ds.Tables("Evolucion").Rows.Add(e)
        For Each cd As Single In New Single() {12.5, 17.5}
            Dim d As DataRow = ds.Tables("Desagregacion").NewRow
            d("Id_Evolucion") = e("Id_Evolucion") : d("CD") = cd : d("N") = 700 : d("Ne") = 100
            d("h") = 13 : d("Vu") = 0.1
            For Each parte As String In New String() {"madera", "corteza", "rgruesas", "rfinas", "ramillos", "aciculas"}
                ' The U and CU columns are named by prefix plus part, so every one of the six
                ' parts gets a weight of 0.01 and a carbon fraction of 0.5.
                d("U" & parte) = 0.01 : d("CU" & parte) = 0.5
            Next
            ds.Tables("Desagregacion").Rows.Add(d)
        Next
        Return ds
    End Function

    ''' <summary>
    ''' The builders return RTF. Loading it into a RichTextBox and reading Text drops the control
    ''' words, so the assertions match only the visible text.
    ''' </summary>
    Private Function Texto(ByVal rtf As String) As String
        Dim rt As New RichTextBox
        rt.Rtf = rtf
        Return rt.Text
    End Function

    <Fact>
    Public Sub InformeDeEvolucionMuestraLasFilas()
        Dim ds As DataSet = Proyecto()
        Dim dv As New DataView(ds.Tables("Evolucion"))
        Dim informe As String = Texto(BuildReport(dv, dv, "INFORME", "Rodal 1", "0"))
        Assert.Contains("Pinus radiata", informe)
        Assert.Contains("Rodal 1", informe)
        ' Cm is Vt / Edad, computed by the schema: 180 / 15 = 12.
        Assert.Contains("12.0", informe)
    End Sub

    <Fact>
    Public Sub InformesDeClasesDiametricas()
        Dim ds As DataSet = Proyecto()
        Dim dv As New DataView(ds.Tables("Desagregacion"), "", "CD", DataViewRowState.CurrentRows)
        ' Np = N - Ne = 600 per class; G of class 12.5 with 700 trees is 8.590 m2/ha.
        Dim cd As String = Texto(BuildReportCD(1, dv, "0", "Rodal 1"))
        Assert.Contains("600.0", cd)
        ' 8.590 is π × 12.5² / 40000 = 0.012272 m² per tree, times 700 trees.
        Assert.Contains("8.590", cd)
        ' Biomass: six parts of 0.01 t for 700 trees give W = 42; carbon at 0.5 gives 21.
        Assert.Contains("42", Texto(BuildReportCD(2, dv, "0", "Rodal 1")))
        ' The first argument picks the report: 1 gives the class table, 2 biomass and 3 carbon.
        Assert.Contains("21", Texto(BuildReportCD(3, dv, "0", "Rodal 1")))
    End Sub

End Class
