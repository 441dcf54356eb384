''' <summary>The silvicultural scheme editor and its condition builder.</summary>
Public Class PlantillasTests

    ''' <summary>
    ''' The form is never shown, so its Load handler is run by reflection after Nuevo has started an
    ''' empty scheme. The callers count on that scheme holding a single cut.
    ''' </summary>
    Private Shared Function Editor() As frmPlantillas
        Dim f As New frmPlantillas()
        f.Nuevo()
        Llama(f, "frmPlantillas_Load", Nothing, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' Returns the live Intervenciones table of the private dP DataSet, so edits made through it
    ''' reach the form's data directly.
    ''' </summary>
    Private Shared Function Cortas(ByVal f As frmPlantillas) As DataTable
        Return CType(Campo(f, "dP"), DataSet).Tables("Intervenciones")
    End Function

    <Fact>
    Public Sub CortasAnadidasGuardadasYReabiertas()
        Dim f As frmPlantillas = Editor()
        ' cmdAdd appends a cut and selects it, which takes the list from one entry to two and
        ' makes index 1 the current cut.
        Llama(f, "cmdAdd_Click", Nothing, EventArgs.Empty)
        Assert.Equal(2, f.ListBox1.Items.Count)
        Assert.Equal(1, f.ListBox1.SelectedIndex)
        Dim t As DataTable = Cortas(f)
        t.Rows(1)("Tipo") = "Clara 2"
        t.Rows(1)("Genera1") = 30
        t.Rows(1)("Condicion") = "Edad > 20 OR N > 800"
        ' Setting Checked does not run the Click handler, so it is invoked by hand. The assertion
        ' shows that the handler writes Infinita = False into the selected cut.
        f.RadioButton1.Checked = True
        Llama(f, "RadioButton1_Click", Nothing, EventArgs.Empty)
        Assert.False(CBool(t.Rows(1)("Infinita")))

        ' As Guardar writes it, then Editar (or a "cortas" argument) reads it.
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "prueba_j23.cortas")
        CType(Campo(f, "dP"), DataSet).WriteXml(ruta, XmlWriteMode.WriteSchema)
        Dim g As New frmPlantillas()
        g.Abrir(ruta)
        Llama(g, "frmPlantillas_Load", Nothing, EventArgs.Empty)
        ' The window title carries only the file name, not its temporary folder.
        Assert.Equal("Esquemas selvícolas: prueba_j23.cortas", g.Text)
        Dim r As DataRow = Cortas(g).Rows(1)
        Assert.Equal("Clara 2", r("Tipo"))
        Assert.Equal(30, CInt(r("Genera1")))
        Assert.False(CBool(r("Infinita")))
        Assert.Equal("Edad > 20 OR N > 800", r("Condicion"))
        IO.File.Delete(ruta)
        ' Once saved, a deleted cut stays in the table's rows; the choice goes to the cut shown.
        Cortas(g).AcceptChanges() ' as Guardar leaves it
        Llama(g, "cmdDel_Click", Nothing, EventArgs.Empty)
        g.RadioButton2.Checked = True
        Llama(g, "RadioButton2_Click", Nothing, EventArgs.Empty)
        ' DataTable.Select with no row-state argument skips deleted rows, so this finds the
        ' surviving Clara 2 cut. It got Infinita = True from RadioButton2 because it was the cut
        ' shown.
        Assert.True(CBool(Cortas(g).Select("Tipo = 'Clara 2'")(0)("Infinita")))

        ' One cut always remains.
        Llama(f, "cmdDel_Click", Nothing, EventArgs.Empty)
        ' f still has its two cuts and t is the same live table. The second delete meets the last
        ' cut and keeps it, so the count stops at 1 rather than 0.
        Llama(f, "cmdDel_Click", Nothing, EventArgs.Empty)
        Assert.Equal(1, t.Rows.Count)
    End Sub

    ''' <summary>Runs txtCS's Validating and returns its message; Cancel goes with any message.</summary>
    Private Shared Function Valida(ByVal f As frmPlantillas, ByVal cs As String, ByVal cb As String) As String
        ' Both boxes are filled because the check on CS also limits the sum of CS and CB.
        f.txtCS.Text = cs
        f.txtCB.Text = cb
        Dim e As New System.ComponentModel.CancelEventArgs()
        Llama(f, "txtCS_Validating", f.txtCS, e)
        ' The rule checked on every call is that Cancel is set exactly when an error text is
        ' shown.
        Assert.Equal(f.ErrorProvider1.GetError(f.txtCS) <> "", e.Cancel)
        Return f.ErrorProvider1.GetError(f.txtCS)
    End Function

    <Fact>
    Public Sub LosPorcentajesVanDe0a100YSuSumaNoPasaDe100()
        Dim f As frmPlantillas = Editor()
        Assert.Equal("", Valida(f, "60", "40"))
        ' Both ends of the range are accepted, while -1 and 150 below are rejected.
        Assert.Equal("", Valida(f, "0", "100"))
        Assert.Equal("", Valida(f, "12.5", "40"))
        Assert.Equal("Valor incorrecto", Valida(f, "150", "0"))
        Assert.Equal("Valor incorrecto", Valida(f, "-1", "0"))
        Assert.Equal("Lo que ha introducido no es un número", Valida(f, "abc", "0"))
        ' 60 + 50 = 110 fails even though each value alone lies in 0 to 100.
        Assert.StartsWith("La suma", Valida(f, "60", "50"))
        ' Baja checks the same sum.
        Dim e As New System.ComponentModel.CancelEventArgs()
        ' txtCB still holds 50 from the last call, so its own handler sees the same sum of 110.
        Llama(f, "txtCB_Validating", f.txtCB, e)
        Assert.True(e.Cancel)
        Assert.StartsWith("La suma", f.ErrorProvider1.GetError(f.txtCB))
    End Sub

    <Fact>
    Public Sub LasCondicionesSeUnenYVuelvenASepararse()
        ' The condition builder is never loaded or shown; its click handlers are run directly on
        ' its controls.
        Dim f As New frmPlantillas2()
        f.cboVariable.SelectedItem = "t"
        f.cboCondicion.SelectedItem = ">"
        f.txtValor.Text = "20"
        ' The list shows the column names: the entry t goes in as Edad, and IS below goes in as S.
        Llama(f, "cmdMete_Click", Nothing, EventArgs.Empty)
        f.cboVariable.SelectedItem = "IS"
        f.cboCondicion.SelectedItem = "<="
        f.txtValor.Text = "18"
        Llama(f, "cmdMete_Click", Nothing, EventArgs.Empty)
        f.rbtO.Checked = True
        ' With rbtO checked, Button1 joins the list entries with OR into Condiciones.
        Llama(f, "Button1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Edad > 20 OR S <= 18", f.Condiciones)

        Dim g As New frmPlantillas2()
        g.Condiciones = f.Condiciones
        ' Load splits the string back into one entry per condition and checks rbtO because the
        ' connector is OR.
        Llama(g, "frmPlantillas2_Load", Nothing, EventArgs.Empty)
        Assert.Equal(2, g.lstCondicion.Items.Count)
        Assert.Equal("Edad > 20", g.lstCondicion.Items(0))
        Assert.Equal("S <= 18", g.lstCondicion.Items(1))
        Assert.True(g.rbtO.Checked)

        ' A value typed with a decimal comma goes into the filter with a point.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' es-ES writes decimals with a comma, but a DataTable filter needs a point. The culture is
        ' restored in Finally so that later code keeps its own.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            f.txtValor.Text = "12,5"
            ' The variable and comparison are still IS and <= from before, which gives S <= 12.5
            ' as the third entry.
            Llama(f, "cmdMete_Click", Nothing, EventArgs.Empty)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Assert.Equal("S <= 12.5", f.lstCondicion.Items(2))
    End Sub

    <Fact>
    Public Sub UnirYSepararConYOConUnaSolaCondicion()
        Dim f As New frmPlantillas2()
        f.Condiciones = "N > 2 AND G < 5 AND Ho > 10"
        Llama(f, "frmPlantillas2_Load", Nothing, EventArgs.Empty)
        ' Three AND-joined conditions give three entries and check rbtY.
        Assert.Equal(3, f.lstCondicion.Items.Count)
        Assert.True(f.rbtY.Checked)
        Llama(f, "Button1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("N > 2 AND G < 5 AND Ho > 10", f.Condiciones)

        f.Condiciones = "N > 2"
        Llama(f, "frmPlantillas2_Load", Nothing, EventArgs.Empty)
        ' Loading again rebuilds the list rather than appending to it, so only the one new
        ' condition is left.
        Assert.Equal("N > 2", Assert.Single(f.lstCondicion.Items))

        ' An empty list gives an empty condition, which frmPlantillas leaves unchanged.
        f.lstCondicion.Items.Clear()
        Llama(f, "Button1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("", f.Condiciones)
    End Sub

End Class
