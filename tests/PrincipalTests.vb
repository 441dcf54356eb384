''' <summary>The main window, the start dialog and the stands window.</summary>
Public Class PrincipalTests

    ''' <summary>Shows a stands window on the template without an MDI parent.</summary>
    Private Shared Function Rodales() As FrmEstructura
        ' LeeProyecto(True) fills the DataSet with the template's single stand. Show runs Load and
        ' binds the controls that the list and combo checks read.
        Dim f As New FrmEstructura(LeeProyecto(True))
        f.Show()
        Return f
    End Function

    Private Shared Function Tabla(ByVal f As FrmEstructura) As DataTable
        ' The stands live in the Estructura table of the form's private ds.
        Return CType(Campo(f, "ds"), DataSet).Tables("Estructura")
    End Function

    <Fact>
    Public Sub ElDialogoDeInicioDiceQueEligioElUsuario()
        Dim nuevo As New frmAcercaDe()
        nuevo.Show()
        Llama(nuevo, "cmdNuevo_Click", Nothing, EventArgs.Empty)
        ' Each button sets its own flag and leaves the other False; cmdNuevo also hides the
        ' dialog.
        Assert.True(nuevo.Nuevo)
        Assert.False(nuevo.Abrir)
        Assert.False(nuevo.Visible)

        ' A fresh dialog is used so that the flags from the first one do not carry over.
        Dim abrir As New frmAcercaDe()
        abrir.Show()
        Llama(abrir, "cmdAbrir_Click", Nothing, EventArgs.Empty)
        Assert.True(abrir.Abrir)
        Assert.False(abrir.Nuevo)
        ' Cerrar needs no handler to close the dialog; its DialogResult property alone makes it
        ' close as Cancel.
        Assert.Equal(DialogResult.Cancel, abrir.cmdCerrar.DialogResult)
    End Sub

    <Fact>
    Public Sub NuevoAbreLaPlantillaEnUnaVentanaDeRodales()
        Dim p As New FrmPrincipal()
        Dim ds As DataSet = Campo(p, "ds")
        ' The main window's ds must hold the schema and the template before MenuItem2 opens them
        ' in a child window.
        ds.ReadXmlSchema(AppPath(True) + "Evolucion.xsd")
        ds.ReadXml(AppPath(True) + "nuevo.xmlsys")
        Llama(p, "MenuItem2_Click", p, EventArgs.Empty)
        ' The new window is an MDI child of p, and its Tag marks it as a project.
        Dim f As FrmEstructura = Assert.IsType(Of FrmEstructura)(Assert.Single(p.MdiChildren))
        Assert.Equal("proyecto", f.Tag)
        Assert.Equal("(Nuevo Rodal)", Assert.Single(Tabla(f).Rows)("Nombre_Rodal"))
        f.Hide()
        ' The child window is disposed before its parent.
        f.Dispose()
        p.Dispose()
    End Sub

    <Fact>
    Public Sub UnProyectoGuardadoSeAbreConSusRodalesYSuSimulacion()
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "prueba_j3.gesmo")
        ' Nuevo on an empty DataSet gives one stand row at index 0, which is filled in next.
        Dim f As New FrmEstructura(New DataSet)
        f.Nuevo()
        Dim ds As DataSet = Campo(f, "ds")
        ds.Tables("Estructura").Rows(0)("Nombre_Rodal") = "Monte A"
        ds.Tables("Estructura").Rows(0)("Modelo") = "4"
        Dim fila As DataRow = ds.Tables("Evolucion").NewRow()
        ' The growth row is tied to the stand through the stand's Id_rodal.
        fila("Id_Rodal") = ds.Tables("Estructura").Rows(0)("Id_rodal")
        fila("Edad") = 25
        fila("N") = 900
        ds.Tables("Evolucion").Rows.Add(fila)
        ' Path is a private field, set by reflection so that Guardar writes to the temporary file.
        f.GetType().GetField("Path", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, ruta)
        f.Guardar()

        ' The command-line path reads the file back.
        Dim g As New FrmEstructura(New DataSet)
        ' NuevoPath opens a path as the command line would, and the title becomes INICIO: plus the
        ' file name.
        g.NuevoPath(ruta)
        Dim leido As DataSet = Campo(g, "ds")
        Assert.Equal("INICIO: prueba_j3.gesmo", g.Text)
        Assert.Equal("Monte A", leido.Tables("Estructura").Rows(0)("Nombre_Rodal"))
        Assert.Equal("4", leido.Tables("Estructura").Rows(0)("Modelo"))
        Assert.Equal(900.0, CDbl(Assert.Single(leido.Tables("Evolucion").Rows)("N")))
        IO.File.Delete(ruta)
    End Sub

    <Fact>
    Public Sub AnadirCambiarModeloYEliminarRodales()
        Dim f As FrmEstructura = Rodales()
        ' cmdNuevo appends a (Nuevo Rodal) row after the template stand and selects it.
        Llama(f, "cmdNuevo_Click", Nothing, EventArgs.Empty)
        Assert.Equal(2, Tabla(f).Rows.Count)
        Assert.Equal("(Nuevo Rodal)", Tabla(f).Rows(1)("Nombre_Rodal"))
        Assert.Equal(1, f.ListBox1.SelectedIndex)

        ' The combo shows each stand's model when the list moves between them.
        Tabla(f).Rows(1)("Modelo") = "5"
        f.ListBox1.SelectedIndex = 0
        Assert.Equal("0", f.cboModelo.SelectedValue)
        f.ListBox1.SelectedIndex = 1
        Assert.Equal("5", f.cboModelo.SelectedValue)
        ' The combo's value is the model code as a string, and its text is the species name.
        Assert.Equal("Quercus robur", f.cboModelo.Text)

        ' A committed stand that is not the last is deleted; the estimates then use the stand shown.
        Llama(f, "cmdNuevo_Click", Nothing, EventArgs.Empty)
        ' The third stand added above makes the stand at index 1 one that is not the last.
        Tabla(f).DataSet.AcceptChanges()
        f.ListBox1.SelectedIndex = 1
        Llama(f, "cmdEliminar_Click", Nothing, EventArgs.Empty)
        ' Rows(1) is now the former third stand. Writing to it works, so the deleted stand has
        ' left the Rows collection.
        Dim r As DataRow = Tabla(f).Rows(1)
        r("Modelo") = "1"
        f.txtEdad.Text = "20" : f.txtHo.Text = "15" : f.txtN.Text = "1500" : f.txtS.Text = "18"
        Llama(f, "cmdEstimarG_Click", Nothing, EventArgs.Empty)
        ' The estimate uses model 1, the model of the stand now shown, with the typed age, Ho, N
        ' and S.
        Assert.Equal(Module1.Gi(1, 20, 15, 1500, 18), CDbl(r("G")), 2)

        ' One stand always remains.
        Llama(f, "cmdEliminar_Click", Nothing, EventArgs.Empty)
        ' From three stands, one deletion above and two here would reach zero, but the last stand
        ' is kept.
        Llama(f, "cmdEliminar_Click", Nothing, EventArgs.Empty)
        Assert.Equal(1, f.ListBox1.Items.Count)
        f.Hide()
        f.Dispose()
    End Sub

    <Fact>
    Public Sub EstimacionesConElModeloDelRodal()
        Dim f As FrmEstructura = Rodales()
        Dim r As DataRow = Tabla(f).Rows(0)
        ' The values go into the row, as the bound boxes push them when the user leaves them.
        r("Modelo") = "1"
        r("Edad") = 20
        r("Ho") = 15
        r("N") = 1500
        ' Checked first, or a zero age would reach the "Imposible estimar" message box.
        Assert.Equal("20", f.txtEdad.Text)
        Llama(f, "cmdEstimarS_Click", Nothing, EventArgs.Empty)
        ' The estimated S is stored rounded to two decimals.
        Assert.Equal(Math.Round(Module1.S("1", 15, 20), 2), CDbl(r("S")), 2)
        Llama(f, "cmdEstimarG_Click", Nothing, EventArgs.Empty)
        ' G is computed from the S already stored in the row, so it follows the estimate above.
        Assert.Equal(Module1.Gi(1, 20, 15, 1500, CSng(r("S"))), CDbl(r("G")), 2)

        r("Modelo") = "5"
        r("Edad") = 30
        r("S") = 22.94
        Llama(f, "cmdEstimarHo_Click", Nothing, EventArgs.Empty)
        ' With Quercus (model 5) at age 30 and S = 22.94, Ho comes from Hod with model 5.
        Assert.Equal(Math.Round(Module1.Hod(5, 0, 30, 22.94, 0), 2), CDbl(r("Ho")), 2)
        f.Hide()
        f.Dispose()
    End Sub

    <Fact>
    Public Sub LasEstimacionesNoTocanElRodalConUnaEdadNoNumerica()
        Dim f As FrmEstructura = Rodales()
        Dim r As DataRow = Tabla(f).Rows(0)
        r("Ho") = 15
        r("S") = 20
        r("N") = 1000
        ' Each button gives the focus back to the age box, whose GotFocus reloads the boxes.
        f.txtEdad.Text = "abc"
        Llama(f, "cmdEstimarHo_Click", Nothing, EventArgs.Empty)
        ' The age text is set again before the second button because the first button's GotFocus
        ' reload would otherwise have replaced it.
        f.txtEdad.Text = "abc"
        Llama(f, "cmdEstimarG_Click", Nothing, EventArgs.Empty)
        Assert.Equal(15.0, CDbl(r("Ho")))
        ' Neither button changed the row: Ho keeps 15 and G keeps the template's 0.
        Assert.Equal(0.0, CDbl(r("G")))
        f.Hide()
        f.Dispose()
    End Sub

    <Fact>
    Public Sub NombrePathDaElNombreTrasElUltimoSeparador()
        ' Both \ and / count as separators.
        Assert.Equal("b.gesmo", NombrePath("C:\a\b.gesmo"))
        Assert.Equal("b.cortas", NombrePath("/tmp/a/b.cortas"))
        ' With no separator, or with an empty string, the result is Nothing rather than the input.
        Assert.Null(NombrePath("sinruta"))
        Assert.Null(NombrePath(""))
    End Sub

End Class
