''' <summary>The simulation window and the model rules it rests on.</summary>
Public Class SimulacionTests

    ''' <summary>The project template with its one stand set to Pinus radiata, age 15, Ho 14, N 1400 and S, G estimated.</summary>
    Private Shared Function Proyecto() As DataSet
        ' The stand row is edited in place, so every test gets a fresh template with this one
        ' stand rather than whatever the project file holds.
        Dim ds As DataSet = LeeProyecto(True)
        Dim r As DataRow = ds.Tables("Estructura").Rows(0)
        r("Edad") = 15 : r("Ho") = 14 : r("N") = 1400
        ' S is rounded to two decimals before it is stored, and G is then computed from the
        ' stored, rounded S, so G matches what the form would derive from the visible values.
        r("S") = Math.Round(Module1.S("0", 14, 15), 2)
        r("G") = Math.Round(Gi(0, 15, 14, 1400, r("S")), 3)
        Return ds
    End Function

    ''' <summary>Opens frmEvolucion on the stand as FrmEstructura does.</summary>
    Private Shared Function Simulacion(Optional ByVal ds As DataSet = Nothing) As frmEvolucion
        ' Each call builds its own dataset when none is passed, so a test's projections never leak
        ' into another test.
        If ds Is Nothing Then ds = Proyecto()
        Dim dv As New DataView(ds.Tables("Estructura"))
        Dim f As New frmEvolucion
        ' The form gets both the dataset and a view over Estructura before Show.
        f.dataDs(ds)
        f.dataV(dv)
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The evolution view holds one row per simulated age, starting with the stand's initial row.
    ''' </summary>
    Private Shared Function Filas(ByVal f As frmEvolucion) As DataView
        Return Campo(f, "dvEvolucion")
    End Function

    Private Shared Function ClasesDe(ByVal f As frmEvolucion, ByVal fila As DataRowView) As DataRow()
        ' The class rows belonging to one evolution row are found by filtering Desagregacion on
        ' that row's Id_Evolucion.
        Return CType(Campo(f, "Ds"), DataSet).Tables("Desagregacion").Select("Id_Evolucion = " & fila("Id_Evolucion"))
    End Function

    ''' <summary>
    ''' Adds one column over a set of class rows; an empty set gives 0.
    ''' </summary>
    Private Shared Function Suma(ByVal clases As DataRow(), ByVal columna As String) As Double
        Dim s As Double = 0
        For Each c As DataRow In clases
            s += c(columna)
        Next
        Return s
    End Function

    <Fact>
    Public Sub IniciarSimulacionCompruebaDatosYAbreLaVentana()
        ' The structure form is made an MDI child of this container so that it runs as it does
        ' inside the application.
        Dim principal As New Form With {.IsMdiContainer = True}
        principal.Show()
        Dim est As New FrmEstructura(Proyecto())
        est.MdiParent = principal
        est.Show()
        ' The test edits the dataset held by the form itself, so its validation sees each change.
        Dim rodal As DataRow = CType(Campo(est, "ds"), DataSet).Tables("Estructura").Rows(0)
        Dim errores As ErrorProvider = Campo(est, "_ErrorProvider1")
        ' Age 9 must be rejected with an error on the age box, and no visible simulation window
        ' may open.
        rodal("Edad") = 9
        Llama(est, "btnIniciaSimulacion_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Edad no correcta", errores.GetError(est.txtEdad))
        Assert.Empty(Application.OpenForms.OfType(Of frmEvolucion)().Where(Function(f) f.Visible))
        ' A value missing from the project file leaves its box empty.
        rodal("Edad") = DBNull.Value
        Llama(est, "btnIniciaSimulacion_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Edad no correcta", errores.GetError(est.txtEdad))
        rodal("Edad") = 15
        ' G is saved so it can be restored after the missing-G case.
        Dim g As Object = rodal("G")
        rodal("G") = DBNull.Value
        Llama(est, "btnIniciaSimulacion_Click", Nothing, EventArgs.Empty)
        Assert.Equal("G no correcta", errores.GetError(est.txtG))
        rodal("G") = g
        ' With valid data the button opens the window; Last takes the one just opened.
        Llama(est, "btnIniciaSimulacion_Click", Nothing, EventArgs.Empty)
        Dim evo As frmEvolucion = Application.OpenForms.OfType(Of frmEvolucion)().Last()
        ' The first row reproduces the stand: age 15 and 1400 trees.
        Assert.Equal(15, Filas(evo)(0)("Edad"))
        Assert.Equal(1400.0, Filas(evo)(0)("N"))
        evo.Close()
    End Sub

    <Fact>
    Public Sub PrimeraFilaConSusClasesYTotales()
        Dim f As frmEvolucion = Simulacion()
        Dim fila As DataRowView = Filas(f)(0)
        Dim clases As DataRow() = ClasesDe(f, fila)
        Assert.Equal(1, Filas(f).Count)
        Assert.Equal(14.0, fila("Ho"))
        ' The trees spread over the diameter classes must add back to the row's N, compared at
        ' zero decimals.
        Assert.Equal(fila("N"), Suma(clases, "N"), 0)
        Assert.All(clases, Sub(c) Assert.True(c("h") > 0 AndAlso c("Vu") > 0 AndAlso c("Umadera") > 0))
        ' CubicaPreviDesagregacion: the row's totals are the sums over its classes.
        Assert.Equal(Suma(clases, "V"), fila("V"), 2)
        Assert.Equal(Suma(clases, "Btotal"), fila("P"), 2)
        Assert.Equal(Suma(clases, "CBtotal"), fila("C"), 2)
        ' In the initial row V and Vt are equal.
        Assert.Equal(fila("V"), fila("Vt"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProyectarDeshacerMortalidadYBorrar()
        Dim f As frmEvolucion = Simulacion()
        ' Mortality is switched on so that the projected year loses trees.
        f.chkMortalidad.Checked = True
        ' linkLabel1 projects one year, adding the row for age 16.
        Llama(f, "linkLabel1_LinkClicked", Nothing, Nothing)
        Dim fila As DataRowView = Filas(f)(1)
        Assert.Equal(16, fila("Edad"))
        ' Dominant height at 16 must follow the Hod curve for the row's S, to three decimals.
        Assert.Equal(Hod(0, 0, 16, fila("S"), 0), fila("Ho"), 3)
        Assert.True(fila("N") < 1400.0)
        Assert.Equal(fila("N"), Suma(ClasesDe(f, fila), "N"), 0)
        ' linkLabel2 adds five more years, 16 to 21, giving seven rows.
        Llama(f, "linkLabel2_LinkClicked", Nothing, Nothing)
        Assert.Equal(7, Filas(f).Count)
        Assert.Equal(21, Filas(f)(6)("Edad"))
        ' linkLabel3 removes the last row, leaving ages 15 to 20, and the thinning link then names
        ' age 20.
        Llama(f, "linkLabel3_LinkClicked", Nothing, Nothing)
        Assert.Equal(6, Filas(f).Count)
        Assert.Equal("Clara a los 20 años", f.LinkLabel4.Text)
        ' With mortality off, a projected year keeps the previous row's N.
        f.chkMortalidad.Checked = False
        Llama(f, "linkLabel1_LinkClicked", Nothing, Nothing)
        Assert.Equal(Filas(f)(5)("N"), Filas(f)(6)("N"))
        ' LinkLabel10 clears every projected row back to the initial stand.
        Llama(f, "LinkLabel10_LinkClicked", Nothing, Nothing)
        Assert.Equal(1, Filas(f).Count)
        Assert.Equal(15, Filas(f)(0)("Edad"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ClaraEnFuncionDeNYDeGYCortaFinal()
        Dim f As frmEvolucion = Simulacion()
        f.tbCS.Value = 40 : f.tbCB.Value = 20   ' 20 % uniform and 10 % from below
        Llama(f, "LinkLabel4_LinkClicked", Nothing, Nothing)
        Dim fila As DataRowView = Filas(f)(0)
        Dim clases As DataRow() = ClasesDe(f, fila)
        ' Worked example: 20 % plus 10 % of 1400 trees gives 1400 × 0.30 = 420 removed.
        Assert.Equal(420.0, fila("Ne"))
        Assert.Equal(fila("Ne"), Suma(clases, "Ne"), 0)
        ' The classes keep N − Ne = 1400 − 420 = 980 trees after the thinning.
        Assert.Equal(fila("N") - fila("Ne"), Suma(clases, "Ndc"), 0)
        Assert.Equal(Suma(clases, "Ge"), fila("Ge"), 3)
        Assert.Equal(Suma(clases, "Ve"), fila("Ve"), 2)
        ' From below: the share of G removed is smaller than the share of N.
        Assert.True(fila("Ge") / fila("G") < 0.3)
        ' A thinning leaves ttuc at 0.
        Assert.Equal(0, fila("ttuc"))
        ' As a function of G: the bisection removes 30 % of G.
        Llama(f, "linkLabel1_LinkClicked", Nothing, Nothing)
        f.RadioButton2.Checked = True
        Llama(f, "LinkLabel4_LinkClicked", Nothing, Nothing)
        fila = Filas(f)(1)
        Assert.Equal(0.3, fila("Ge") / fila("G"), 2)
        ' Because the G-based thinning also removes the smaller trees first, taking 30 % of G
        ' takes more than 30 % of the trees.
        Assert.True(fila("Ne") / fila("N") > 0.3)
        Llama(f, "linkLabel1_LinkClicked", Nothing, Nothing)
        ' LinkLabel5 applies the final cut to the newly projected row 2: nothing is left standing,
        ' so the removed volume equals V.
        Llama(f, "LinkLabel5_LinkClicked", Nothing, Nothing)
        fila = Filas(f)(2)
        Assert.Equal(0.0, fila("Ndc"))
        Assert.Equal(0.0, fila("Vdc"))
        Assert.Equal(fila("V"), fila("Ve"))
        Assert.All(ClasesDe(f, fila), Sub(c) Assert.Equal(0.0, c("Ndc")))
        f.Close()
    End Sub

    <Fact>
    Public Sub FiltroMuestraSoloLasFilasMarcadas()
        Dim f As frmEvolucion = Simulacion()
        ' Five projected years give six rows, ages 15 to 20; with the filter on, only one of them
        ' is marked.
        Llama(f, "linkLabel2_LinkClicked", Nothing, Nothing)
        f.chkFiltro.Checked = True
        Assert.Equal(1, Filas(f).Count)
        f.chkFiltro.Checked = False
        Assert.Equal(6, Filas(f).Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub LeyendaSeMuestraYSeOculta()
        Dim f As frmEvolucion = Simulacion()
        ' The grid is read through Campo by its field name to measure its width.
        Dim rejilla As DataGrid = Campo(f, "_DataGrid1")
        Dim ancho As Integer = rejilla.Width
        Assert.Contains("Leyenda", f.Rt1.Text)
        Llama(f, "Button2_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Ocultar leyenda", f.Button2.Text)
        ' Showing the legend narrows the grid by exactly the legend box's width, and hiding it
        ' restores the original width.
        Assert.Equal(ancho - f.Rt1.Width, rejilla.Width)
        Llama(f, "Button2_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Ver leyenda", f.Button2.Text)
        Assert.Equal(ancho, rejilla.Width)
        f.Close()
    End Sub

    <Fact>
    Public Sub GraficaDeCadaVariableFrenteALaEdad()
        Dim f As frmEvolucion = Simulacion()
        Llama(f, "linkLabel2_LinkClicked", Nothing, Nothing)
        ' The variables are looked up by name in the list, and each checked one becomes a curve,
        ' in the list's order.
        f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("N"), True)
        f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("V"), True)
        f.CheckedListBox1.SetItemChecked(f.CheckedListBox1.Items.IndexOf("Vt"), True)
        Llama(f, "LinkLabel12_LinkClicked_1", Nothing, Nothing)
        Dim g As frmGraphs = Application.OpenForms.OfType(Of frmGraphs)().Last()
        Dim curvas = g.ZedGraphControl1.GraphPane.CurveList
        Assert.Equal({"N", "V", "Vt"}, curvas.Select(Function(c) c.Label.Text).ToArray())
        ' Six points match ages 15 to 20; point 5 is age 20, and its Y is that row's V.
        Assert.Equal(6, curvas(1).Points.Count)
        Assert.Equal(20.0, curvas(1).Points(5).X)
        Assert.Equal(CDbl(Filas(f)(5)("V")), curvas(1).Points(5).Y, 3)
        g.Close() : f.Close()
    End Sub

    <Fact>
    Public Sub CrecimientoEnG()
        ' Basal area grows year by year and stays below its limit.
        Dim g16 As Single = Gp(0, 16, 26.2, 14, 15, 1400, 1372, 0, 902, 1400)
        ' Starting from G 26.2 at age 15, the next year must grow but stay within the given range.
        Assert.InRange(g16, 26.3F, 32.0F)
        ' Year 16's result is fed back in to check that growth continues into year 17.
        Assert.True(Gp(0, 17, g16, 15, 16, 1372, 1343, 0, 903, 1372) > g16)
    End Sub

    <Fact>
    Public Sub DesagregacionRepartePiesPorClases()
        ' A VB array declared with upper bound 120 has 121 slots, and Desagregacion fills them as
        ' class proportions.
        Dim m(120) As Single
        Desagregacion(0, 14, 15.4, 15, 1400, m, 26.2)
        ' The proportions must add to 1 within three decimals, and none may be negative.
        Assert.Equal(1.0, m.Sum(), 3)
        Assert.All(m, Sub(x) Assert.True(x >= 0))
        ' The mode sits near the quadratic mean diameter.
        Dim moda As Integer = Array.IndexOf(m, m.Max())
        Assert.InRange(moda, 10, 18)
    End Sub

    <Fact>
    Public Sub InformeDeEvolucion()
        Dim f As frmEvolucion = Simulacion()
        Llama(f, "linkLabel2_LinkClicked", Nothing, Nothing)
        ' LinkLabel7 opens the evolution report for the six rows.
        Llama(f, "LinkLabel7_LinkClicked", Nothing, Nothing)
        Dim inf As frmInformes = Application.OpenForms.OfType(Of frmInformes)().Last()
        Dim texto As String = inf.Rt1.Text
        Assert.Contains("INFORME DE EVOLUCIÓN DE VARIABLES DE RODAL", texto)
        Assert.Contains("Rodal: (Nuevo Rodal)", texto)
        ' The report must show the last row's volume rounded to a whole number.
        Assert.Contains(Format(Math.Round(Filas(f)(5)("V"), 0), "#"), texto)
        inf.Close() : f.Close()
    End Sub

End Class
