Imports System.IO

''' <summary>The results windows and the rules they rest on.</summary>
Public Class ResultadosTests

    ''' <summary>A stand (Id_rodal 1, Pinus radiata) thinned at 20 and felled at 30, each cut with
    ''' four diameter classes of 15 to 30 cm.</summary>
    Private Shared Function Simulacion() As DataSet
        ' Two cuts: at age 20, 1200 trees with 300 removed; at age 30, 900 trees with all 900
        ' removed. Each of the four classes gets a quarter, e.g. N = 300 and Ne = 75 at age 20.
        Dim ds As DataSet = LeeProyecto()
        For Each corta As Integer() In New Integer()() {New Integer() {20, 1200, 300}, New Integer() {30, 900, 900}}
            Dim ev As DataRow = ds.Tables("Evolucion").NewRow
            ev("Id_Rodal") = 1 : ev("Edad") = corta(0) : ev("N") = corta(1) : ev("Ne") = corta(2)
            ds.Tables("Evolucion").Rows.Add(ev)
            For cd As Integer = 15 To 30 Step 5
                Dim d As DataRow = ds.Tables("Desagregacion").NewRow
                d("Id_Evolucion") = ev("Id_Evolucion") : d("Id_Rodal") = 1 : d("Edad") = corta(0)
                ' The height is 8 + CD / 2, which gives 15.5 m for the 15 cm class up to 23 m for
                ' the 30 cm class.
                d("CD") = cd : d("h") = 8 + cd / 2 : d("N") = corta(1) / 4 : d("Ne") = corta(2) / 4
                ' The unit volume comes from the model 0 tariff for each class's diameter and
                ' height.
                d("Vu") = TarifaV(0, cd, 8 + cd / 2)
                ds.Tables("Desagregacion").Rows.Add(d)
            Next
        Next
        Return ds
    End Function

    ''' <summary>
    ''' Report windows are found among the open forms by a fragment of their text, since their
    ''' titles are not checked. The result is Nothing if no report matches.
    ''' </summary>
    Private Shared Function Informe(ByVal contiene As String) As frmInformes
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmInformes AndAlso CType(f, frmInformes).Rt1.Text.Contains(contiene) Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>A stand-alone frmVAN (not loaded) over ds, for its NPV rules.</summary>
    Private Shared Function Van(ByVal ds As DataSet, ByVal ParamArray filas()() As Object) As frmVAN
        ' Each row gives Edad, Cantidad, Ciclico, Periodo and Gasto in that order; Cantidad2
        ' receives the same amount as Cantidad.
        For Each f As Object() In filas ' Edad, Cantidad, Ciclico, Periodo, Gasto
            Dim r As DataRow = ds.Tables("gastos_ingresos").NewRow
            r("Id_rodal") = 1 : r("Edad") = f(0) : r("Cantidad") = f(1) : r("Cantidad2") = f(1)
            r("Ciclico") = f(2) : r("Periodo") = f(3) : r("Gasto") = f(4)
            ds.Tables("gastos_ingresos").Rows.Add(r)
        Next
        ' The frmVAN is never shown, so its Load handler does not run and the NPV helpers are
        ' called on the data given to it.
        Dim v As New frmVAN
        v.dataDs(ds) : v.Set_ID(1) : v.Set_CF(30)
        Return v
    End Function

    <Fact>
    Public Sub DistribucionYSusTresInformes()
        Dim f As New frmDesagregacion
        ' Cut 2 is the felling at age 30, whose four classes fill the grid.
        f.dataDs(Simulacion()) : f.coge_Modelo(0) : f.Coge_Id(2)
        f.Text = "Distribución diamétrica: Rodal (t = 30)"
        Assert.Equal(4, CType(f.DataGrid1.DataSource, DataView).Count)
        Llama(f, "LinkLabel1_LinkClicked", Nothing, Nothing)
        Llama(f, "LinkLabel2_LinkClicked", Nothing, Nothing)
        Llama(f, "LinkLabel3_LinkClicked", Nothing, Nothing)
        For Each titulo As String In New String() {"DISTRIBUCI", "BIOMASA", "CARBONO"}
            Dim inf As frmInformes = Informe(titulo)
            Assert.NotNull(inf)
            ' Each report carries the distribution window's Text, so the stand and age show in all
            ' three reports.
            Assert.Contains("Rodal (t = 30)", inf.Rt1.Text)
            inf.Close()
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub ClasificaGuardaYVuelveAVerLosDestinos()
        ' The windows below write Data1.xml in the program folder. Its text is saved here and
        ' written back in Finally, so every run starts from the same file.
        Dim datos As String = AppPath(True) & "Data1.xml", copia As String = File.ReadAllText(datos)
        Try
            Dim ds As DataSet = Simulacion()
            Dim f As New frmCP
            f.dataDs(ds) : f.FijaModelo(0)
            f.Coge_Id(New ArrayList(New Object() {1}), New ArrayList(New Object() {20}), "Rodal", 0, True)
            f.Show()
            f.txtDesenrrolloNombre.Text = "Chapa" : f.txtDesenrrolloPrecio.Text = "50"
            f.txtSierraPrecio.Text = "30" : f.txtTrituracionPrecio.Text = "10"
            For Each t As TextBox In New TextBox() {f.txtDesenrrolloNombre, f.txtDesenrrolloPrecio, f.txtSierraPrecio, f.txtTrituracionPrecio}
                ' Setting Text does not update the bound data, so WriteValue pushes each box's
                ' value into its source.
                t.DataBindings(0).WriteValue() ' as leaving the box does
            Next
            Llama(f, "Button1_Click", Nothing, EventArgs.Empty)
            ' Every class of the thinned year got its logs, volumes and prices; the felled year none.
            For Each r As DataRow In ds.Tables("Desagregacion").Select("Id_Evolucion = 1")
                Assert.True(r("trozastr") + r("Trozassi") > 0)
                ' The saw income is the saw volume per tree × trees removed × price: Vsi × Ne ×
                ' 30. The crushing income on the next line uses 10.
                Assert.Equal(r("Vsi") * r("Ne") * 30, r("precioS"), 3)
                Assert.Equal(r("Vtr") * r("Ne") * 10, r("precioT"), 3)
            Next
            ' Only the age 20 cut was chosen in Coge_Id, so the felling rows keep a saw volume of
            ' 0.
            Assert.Equal(0.0, ds.Tables("Desagregacion").Compute("Sum(Vsi)", "Id_Evolucion = 2"))
            Assert.NotNull(Informe("Chapa"))
            Informe("Chapa").Close()
            Dim g As New frmCP
            g.dataDs(ds) : g.FijaModelo(0)
            g.Coge_Id(New ArrayList(New Object() {1}), New ArrayList(New Object() {20}), "Rodal", 0, True)
            g.Show()
            ' A second window on the same data shows the name and prices that the first one kept.
            Assert.Equal("Chapa", g.txtDesenrrolloNombre.Text)
            Assert.Equal("30", g.txtSierraPrecio.Text)
            ' The link's report names the destinations.
            g.CheckBox2.Checked = False
            Llama(g, "LinkLabel7_LinkClicked", Nothing, Nothing)
            Dim texto As String = Informe("DESTINO").Rt1.Text
            Informe("DESTINO").Close()
            Assert.Contains("Chapa", texto)
        Finally
            File.WriteAllText(datos, copia)
        End Try
    End Sub

    <Fact>
    Public Sub GastosIngresosSensibilidadVanYTir()
        Dim datos As String = AppPath(True) & "Data1.xml", copia As String = File.ReadAllText(datos)
        Try
            Dim ds As DataSet = Simulacion()
            For Each r As DataRow In ds.Tables("Desagregacion").Rows
                ' With 100 per class, each cut's timber income is 400.
                r("precioS") = 100 ' 4 classes: 400 per cut
            Next
            Dim f As New frmVAN
            f.dataDs(ds) : f.Set_ID(1) : f.Set_CF(30) : f.Show()
            ' dataview5 holds one timber income row per cut, at ages 20 and 30.
            Assert.Equal(2, CType(Campo(f, "dataview5"), DataView).Count)
            f.TextBox1.Text = "100" : Llama(f, "Button1_Click", Nothing, EventArgs.Empty) ' year 0
            f.CheckBox1.Checked = True : f.ComboBox4.SelectedIndex = 10 : f.ComboBox5.SelectedIndex = 4
            ' Start index 10 with end index 4 is rejected, and the error is shown on ComboBox5.
            Llama(f, "Button1_Click", Nothing, EventArgs.Empty) ' final 5 before start 10
            Assert.Equal("El año final no puede ser inferior al año inicial", f.ErrorProvider1.GetError(f.ComboBox5))
            f.ComboBox5.SelectedIndex = 10 : f.TextBox1.Text = "10"
            Llama(f, "Button1_Click", Nothing, EventArgs.Empty) ' 10 a year, 10 to 11
            f.TextBox2.Text = "50" : f.ComboBox3.SelectedIndex = 5 : f.ComboBox6.SelectedIndex = 9 ' final year 10, unused
            Llama(f, "Button4_Click", Nothing, EventArgs.Empty) ' 50 at year 5
            ' An income that is not periodic is stored with a period of 1.
            Assert.Equal(1, CInt(ds.Tables("gastos_ingresos").Select("Gasto = False And Edad = 5")(0)("Periodo"))) ' one year
            ' TrackBar3 at 10 raises costs by 10 % and TrackBar2 at -25 lowers timber income by 25
            ' %. So 100 becomes 110, 10 becomes 11, and 400 becomes 300; the income of 50 is left
            ' unchanged.
            f.TrackBar3.Value = 10 : f.TrackBar2.Value = -25
            f.CheckBox3.Checked = False : f.TextBox3.Text = "3"
            Llama(f, "Button5_Click", Nothing, EventArgs.Empty)
            Assert.Same(Campo(f, "dataview3"), f.DataGrid3.DataSource) ' the timber income rows
            ' Discounted at 3 %: -110 now, -11 at years 10 and 11, +50 at year 5, and +300 at
            ' years 20 and 30.
            Dim esperado As Double = -110 - 11 / 1.03 ^ 10 - 11 / 1.03 ^ 11 + 50 / 1.03 ^ 5 + 300 / 1.03 ^ 20 + 300 / 1.03 ^ 30
            Assert.Equal(Math.Round(esperado), CDbl(f.TextBox4.Text))
            ' TextBox5 holds the IRR; discounting every flow at that rate brings the NPV to 0 to
            ' the nearest unit.
            Assert.Equal(0.0, CType(Llama(f, "actualiza_Flujo", CDbl(f.TextBox5.Text)), Double), 0)
            ' A concept added to the list (as frmRejilla does) is kept in Data1.xml.
            CType(Campo(f, "Data"), DataSet).Tables("conceptos_coste").Rows.Add("Desbroce")
            f.Close()
            ' Closing the window writes the new concept to Data1.xml.
            Assert.Contains("Desbroce", File.ReadAllText(datos))
        Finally
            File.WriteAllText(datos, copia)
        End Try
    End Sub

    <Fact>
    Public Sub PerfilYHl_AlturaDondeElFusteLlegaAlDiametro()
        ' Only the model is set; Perfil and Hl need no stand data.
        Dim f As New frmCP
        f.FijaModelo(0)
        ' Perfil returns the stem diameter at the given height minus the third argument. With 0 at
        ' 1.3 m this gives about the breast-height diameter of 30 cm.
        Dim d13 As Single = Llama(f, "Perfil", 30.0F, 20.0F, 0.0F, 1.3F)
        Assert.InRange(d13, 27.0F, 33.0F) ' about the diameter at breast height
        Dim h15 As Single = f.Hl(30, 20, 15), h7 As Single = f.Hl(30, 20, 7)
        ' The stem narrows upwards, so it reaches 15 cm lower down than 7 cm: 1.3 ≤ h15 ≤ h7 ≤ 20.
        Assert.InRange(h15, 1.3F, h7)
        Assert.InRange(h7, h15, 20.0F)
        ' Hl gives the height at which Perfil, less the target diameter, reaches zero.
        Assert.Equal(0.0F, CSng(Llama(f, "Perfil", 30.0F, 20.0F, 15.0F, h15)), 1)
    End Sub

    <Fact>
    Public Sub RellenaCubicaciones_TrozasEnterasVolumenYPrecio()
        Dim ds As DataSet = Simulacion()
        Dim f As New frmCP
        f.dataDs(ds) : f.FijaModelo(0)
        ' The window is neither shown nor bound; Rellena_Cubicaciones reads the prices typed into
        ' the boxes.
        f.Coge_Id(New ArrayList(New Object() {1}), New ArrayList(New Object() {20}), "Rodal", 0, False)
        f.txtSierraPrecio.Text = "30" : f.txtTrituracionPrecio.Text = "10" : f.txtDesenrrolloPrecio.Text = "50"
        f.Rellena_Cubicaciones()
        Dim r As DataRow = ds.Tables("Desagregacion").Select("Id_Evolucion = 1 AND CD = 30")(0)
        Dim h As Single = r("h"), hs As Single = f.Hl(30, h, 15)
        ' No 35 cm logs; sierra: whole 2 m logs from 0.1 m up to where the stem is 15 cm.
        Assert.Equal(0.0, r("trozasde"))
        ' Only whole logs count: if hs were 14.3 m, (14.3 - 0.1) / 2 = 7.1 would give 7 logs.
        Assert.Equal(CDbl(Int((hs - 0.1) / 2)), r("Trozassi"))
        Dim largo As Double = r("Trozassi") * 2, area As Double = Math.PI / 40000
        ' π / 40000 turns a diameter in cm into a cross-section in m². The sawn volume must lie
        ' between cylinders of 15 and 30 cm over the total log length.
        Assert.InRange(CDbl(r("Vsi")), area * 15 ^ 2 * largo, area * 30 ^ 2 * largo)
        Assert.Equal(r("Vsi") * r("Ne") * 30, r("precioS"), 3)
        ' With no 35 cm logs, the veneer income is 0.
        Assert.Equal(0.0, r("precioD"))
    End Sub

    <Fact>
    Public Sub ActualizaFlujo_PuntualYPeriodicoDescontados()
        Dim ds As DataSet = LeeProyecto()
        ' A one-off cost of 100 at year 10, and an income of 100 from year 3 repeated over a
        ' period of 2, which gives years 3 and 4.
        Dim f As frmVAN = Van(ds, New Object() {10, 100, False, 1, True}, New Object() {3, 100, True, 2, False})
        ' The rate is passed in percent: 10.0 means 10 %.
        Dim van10 As Double = Llama(f, "actualiza_Flujo", 10.0)
        Dim filas() As DataRow = ds.Tables("gastos_ingresos").Select("", "Edad")
        Assert.Equal(100 / 1.1 ^ 3 + 100 / 1.1 ^ 4, filas(0)("Flujo"), 3) ' years 3 and 4
        Assert.Equal(-100 / 1.1 ^ 10, filas(1)("Flujo"), 3)
        Assert.Equal(CDbl(filas(0)("Flujo") + filas(1)("Flujo")), van10, 3)
        ' At 3 %, total minus the income row leaves the cost's flow: -100 / 1.03^10 = -74.41.
        Assert.Equal(-74.41, CType(Llama(f, "actualiza_Flujo", 3.0), Double) - filas(0)("Flujo"), 2)
    End Sub

    <Fact>
    Public Sub CalculaTir_TasaDeVanCeroOError()
        Dim ds As DataSet = LeeProyecto()
        Dim f As frmVAN = Van(ds, New Object() {0, 100, False, 1, True}, New Object() {2, 121, False, 1, False})
        ' -100 now and +121 at year 2 balance at 10 %, since 100 × 1.1² = 121. The rate is also
        ' stored in Tir.
        Assert.Equal(10.0F, CSng(Llama(f, "Calcula_TIR")), 2)
        Assert.Equal(10.0, CDbl(Campo(f, "Tir")), 2)
        ' Costs only: no rate turns the sign.
        ds.Tables("gastos_ingresos").Rows(1)("Gasto") = True
        ' With only costs the NPV never changes sign, so the result is -9999 and Tir holds ERROR.
        Assert.Equal(-9999.0F, CSng(Llama(f, "Calcula_TIR")))
        Assert.Equal("ERROR", CStr(Campo(f, "Tir")))
    End Sub

    <Fact>
    Public Sub CargarIngresosMadereros_ClaraYCortaFinal()
        Dim ds As DataSet = Simulacion()
        For Each r As DataRow In ds.Tables("Desagregacion").Rows
            r("precioT") = 1 : r("precioS") = 2 : r("precioD") = 0.5
        Next
        Dim f As frmVAN = Van(ds)
        Dim dv5 As DataView = Campo(f, "dataview5")
        ' The form was never loaded, so dataview5 is pointed at ingresos_madereros for stand 1 by
        ' hand.
        dv5.Table = ds.Tables("ingresos_madereros") : dv5.RowFilter = "Id_rodal = 1"
        Llama(f, "Cargar_ingresos_madereros")
        Llama(f, "Cargar_ingresos_madereros") ' a rebuild replaces, never duplicates
        Dim filas() As DataRow = ds.Tables("ingresos_madereros").Select("", "Edad")
        Assert.Equal(2, filas.Length)
        Assert.Equal("Clara", filas(0)("Concepto"))
        Assert.Equal("Corta final", filas(1)("Concepto"))
        ' Four classes × (1 + 2 + 0.5) = 14 for the thinning at age 20.
        Assert.Equal(14.0, filas(0)("Cantidad"))
        Assert.Equal(30, filas(1)("Edad"))
    End Sub

End Class
