' Drives the side panels and commands of a stand-evolution simulation form, working on the rows in
' dvEvolucion, whose last row is the newest age of the current stand. The stand id comes from the
' first row of dvOrigen, and the form also uses the shared dataset Ds, the model key modelo and
' the simulation name Nombre. Step, thinning, final-cut and template actions extend or change that
' last row through NuevaFila, RealizaClara and CortaFInal. Other handlers open report, graph and
' diameter-distribution child forms. abrirPanel keeps at most one side panel open at a time.
Partial Public Class frmEvolucion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reusable view for AbrirPlantilla's condition tests; its Table and RowFilter are set again
    ''' before every test, so no filter carries over between interventions.
    ''' </summary>
    Dim dataview1 As New DataView

    ''' <summary>
    ''' Builds the RTF production-table report from the evolution and origin views and shows it as a
    ''' child of the form active at call time.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmInf As New frmInformes
        frmInf.CargaRTF(BuildReport(dvEvolucion, dvOrigen, "INFORME TABLA DE PRODUCCI\'d3N", Nombre, modelo))
        frmInf.Text = "Informe - Simulación : " & Nombre
        frmInf.MdiParent = Form.ActiveForm
        frmInf.Show()
    End Sub


    Private Sub chkFiltro_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltro.CheckedChanged
        ' Restricts dvEvolucion to the current stand and, when checked, also to rows whose Filtro
        ' flag was set by cmdOkFiltrard_Click; the id is joined into the expression unquoted, so
        ' it must be numeric.
        If chkFiltro.Checked Then
            dvEvolucion.RowFilter = "Id_rodal = " & dvOrigen.Item(0)("Id_Rodal") & " And filtro = True"
        Else
            dvEvolucion.RowFilter = "Id_rodal = " & dvOrigen.Item(0)("Id_Rodal")
        End If
    End Sub

    Private Sub CmdGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGraph.Click
        ' Maximizes this form before showing the graph child; the wait cursor only covers creating
        ' and showing the form.
        Me.Cursor = Cursors.WaitCursor
        Dim frmG As New frmGraphs
        frmG.MdiParent = Form.ActiveForm
        frmG.Text = "GRÁFICA: " & Nombre
        Me.WindowState = FormWindowState.Maximized
        frmG.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Called from the checkbox Click handlers, which run after the box has already toggled, so the
    ''' first test sees the new state. If every box is now clear (the user clicked the open one),
    ''' the strip collapses to 34 pixels. Otherwise it widens to 112, everything is reset, and only
    ''' the box for Tipo is checked again. Setting Checked in code raises no Click, so this cannot
    ''' re-enter itself.
    ''' </summary>
    Private Sub abrirPanel(ByVal Tipo As String)

        If chkFiltroMarcar.Checked = True Or chkGraph.Checked = True Or chkClara.Checked = True Or chkOpciones.Checked = True Then
            Me.DockPadding.Right = 112
            Panel3.Width = 112
        Else
            Me.DockPadding.Right = 34
            Panel3.Width = 34
            chkClara.Checked = False
            chkGraph.Checked = False
            chkOpciones.Checked = False
            chkFiltroMarcar.Checked = False

            Exit Sub
        End If

        PanelFiltro.Left = 32
        PanelClara.Left = 32
        PanelOpciones.Left = 32

        PanelFiltro.Visible = False
        PanelClara.Visible = False
        PanelOpciones.Visible = False

        ' Clearing all boxes first makes the choice exclusive: clicking Clara while Opciones is
        ' open leaves only Clara checked.
        chkClara.Checked = False
        chkGraph.Checked = False
        chkOpciones.Checked = False
        chkFiltroMarcar.Checked = False


        Select Case Tipo
            Case "opciones"
                PanelOpciones.Visible = True
                chkOpciones.Checked = True
            ' The graph option has no panel of its own; it only keeps its box checked so the strip
            ' stays wide.
            Case "graph"
                chkGraph.Checked = True
            Case "clara"
                PanelClara.Visible = True
                chkClara.Checked = True
                ' Trackbar units are half percents: a value of 60 gives 0.3, which the % format
                ' shows as "30.0%", the same 30 that LinkLabel4 passes as Value / 2.
                Label7.Text = Format(Int(tbCB.Value) / 200, "#00.0%")
                Label8.Text = Format(Int(tbCS.Value) / 200, "#00.0%")
            Case "filtro"
                PanelFiltro.Visible = True
                chkFiltroMarcar.Checked = True
        End Select
        ' Re-syncs visibility with the boxes, so the Select and this block always agree.
        PanelClara.Visible = chkClara.Checked
        PanelOpciones.Visible = chkOpciones.Checked
        PanelFiltro.Visible = chkFiltroMarcar.Checked

    End Sub

    Private Sub chkGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGraph.Click
        abrirPanel("graph")
    End Sub

    Private Sub chkClara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        abrirPanel("clara")
    End Sub

    Private Sub chkOpciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOpciones.Click
        abrirPanel("opciones")
    End Sub

    Private Sub chkGraph_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGraph.CheckedChanged

    End Sub

    ''' <summary>
    ''' Loads a template DataSet from XML with an Intervenciones table and plays it forward. At each
    ''' age, at most one not-yet-executed intervention whose Condicion holds on the last row is
    ''' applied, then NuevaFila adds the next row. Any failure, such as a bad condition or a missing
    ''' column, lands in the Catch. Finally hides the busy panel even on the early Exit Sub paths.
    ''' </summary>
    Sub AbrirPlantilla()
        Dim StrPath As String
        Dim dsP As New DataSet
        Try
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                StrPath = OpenFileDialog1.FileName
                If Len(StrPath) > 0 Then dsP.ReadXml(StrPath, XmlReadMode.ReadSchema)
            Else
                Exit Sub
            End If

            If MsgBox("La plantilla " & NombrePath(StrPath) & " ha sido cargada. ¿Desea generar una simulación a partir de esa plantilla?", MsgBoxStyle.YesNo, "Plantilla cargada") = MsgBoxResult.No Then
                Exit Sub
            End If

            Panel2.Visible = True

            Me.Refresh()
            Dim y As Short
            y = dvEvolucion.Count - 1
            ' Runs until the last row reaches EdadLimite(modelo) or its post-thinning Ndc or Gdc
            ' is no longer positive. It therefore depends on NuevaFila and the interventions
            ' changing those values.
            Do While dvEvolucion(y)("Edad") < EdadLimite(modelo) And dvEvolucion(y)("Ndc") > 0 And dvEvolucion(y)("Gdc") > 0
                Dim row As DataRowView
                For Each row In dsP.Tables("Intervenciones").DefaultView
                    ' dsP is local to this call, so Ejecutada only stops an intervention from
                    ' firing twice within this run.
                    If row("Ejecutada") = False Then
                        dataview1.Table = Ds.Tables("Evolucion")
                        ' Condicion is pasted into the filter as a raw expression over Evolucion
                        ' columns. For example, "Ho > 12" matches only if the row at the current
                        ' age has Ho above 12.
                        dataview1.RowFilter = "Id_rodal = " & dvOrigen.Item(0)("Id_Rodal") & " AND Edad = " & dvEvolucion(y).Item("Edad") & " AND (" & row("Condicion") & ")"

                        If dataview1.Count > 0 Then
                            row("Ejecutada") = True
                            ' Removals above 99 become a final cut instead of a thinning. For
                            ' example, Genera1 = 40 and Genera2 = 70 pass this line, but their sum
                            ' of 110 triggers the next line.
                            If row.Item("Genera1") > 99 Or row.Item("Genera2") > 99 Then CortaFInal() : Exit For
                            If Convert.ToInt16(row.Item("Genera1")) + Convert.ToInt16(row.Item("Genera2")) > 99 Then CortaFInal() : Exit For
                            ' Exit For makes the first matching intervention the only one applied
                            ' at this age.
                            RealizaClara(row.Item("Genera1"), row.Item("Genera2"), Not row.Item("Infinita"))
                            Exit For
                        End If
                    End If
                Next

                NuevaFila()

                y = dvEvolucion.Count - 1
            Loop
        Catch
            MessageBox.Show("La plantilla " & NombrePath(StrPath) & " no ha sido correctamente configurada. Imposible continuar con simulación.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Panel2.Visible = False
        End Try


    End Sub

    Private Sub cmdPlantilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlantilla.Click
        AbrirPlantilla()
    End Sub

    Private Sub chkFiltroMarcar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltroMarcar.Click
        abrirPanel("filtro")
    End Sub

    ''' <summary>
    ''' Sets Filtro on every row of the stand. It is True when the age offset from the first row is
    ''' a whole multiple of the step in NumericUpDown2, when Ne is positive, or when the row is the
    ''' last one. With a first age of 10 and a step of 5, ages 10, 15 and 20 are marked, while 12 is
    ''' marked only if its Ne &gt; 0.
    ''' </summary>
    Private Sub cmdOkFiltrard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOkFiltrard.Click
        Dim nEvolucion As New DataView
        Dim i As Short
        Dim Edad As Short
        Dim Efiltro As Short

        Efiltro = NumericUpDown2.Text
        nEvolucion.Table = Ds.Tables("Evolucion")
        nEvolucion.RowFilter = "Id_rodal = " & dvOrigen.Item(0)("Id_Rodal")

        Dim pEdad As Short = nEvolucion(0)("Edad")
        For i = 0 To nEvolucion.Count - 1
            Edad = nEvolucion(i)("Edad")
            ' Short / Short yields a Double in VB, so comparing it with its Int tests for an exact
            ' multiple.
            If (Edad - pEdad) / Efiltro = Int((Edad - pEdad) / Efiltro) Then
                nEvolucion(i)("Filtro") = True
            Else
                nEvolucion(i)("Filtro") = False
            End If
            If nEvolucion(i)("Ne") > 0 Then
                nEvolucion(i)("Filtro") = True
            End If
            If i = nEvolucion.Count - 1 Then
                nEvolucion(i)("Filtro") = True
            End If

        Next
    End Sub

    ''' <summary>
    ''' Uses the grid's current row index as an index into dvEvolucion, so both must list rows in
    ''' the same order.
    ''' </summary>
    Private Sub cmdDesagregacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDesagregacion.Click
        Dim frmD As New frmDesagregacion

        Call frmD.dataDs(Ds)
        Call frmD.coge_Modelo(modelo)
        Call frmD.Coge_Id(dvEvolucion(DataGrid1.CurrentRowIndex).Item("Id_Evolucion"))
        frmD.Text = "DISTRIBUCIÓN DIAMÉTRICA: " & Nombre & " (t = " & dvEvolucion(DataGrid1.CurrentRowIndex).Item("Edad") & ")"
        frmD.MdiParent = Form.ActiveForm
        frmD.Show()
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' Highlights the whole row whenever the current cell moves.
        DataGrid1.Select(DataGrid1.CurrentRowIndex)
    End Sub


    Private Sub tbCB_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCB.Scroll
        Label7.Text = Format(Int(tbCB.Value) / 200, "#00.0%")
    End Sub

    Private Sub tbCS_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCS.Scroll
        Label8.Text = Format(Int(tbCS.Value) / 200, "#00.0%")
    End Sub

    ''' <summary>
    ''' Recomputes the last evolution row's volume, biomass and carbon from its diameter classes in
    ''' Desagregacion. The first pass sets each class height from the stand values Ho, Dg and N and
    ''' the dominant diameter Ddom gives. It also sets unit volume and gathers sums of V, Vdc, N, G
    ''' and h·N. The second pass fills per-class biomass and carbon factors, and the third sums the
    ''' class totals.
    ''' </summary>
    Private Sub CubicaPreviDesagregacion()
        Dim Ho As Single
        Dim Dg As Single
        Dim N As Single
        Dim dvd As DataView
        Dim row As DataRowView
        Dim fila As Short
        Dim Btotal As Single
        Dim Dtotal As Single
        Dim CBtotal As Single
        Dim CDtotal As Single
        Dim dd As Single
        Dim Edad As Integer
        Dim h As Single
        Dim cd As Single
        Dim Vsuma As Single
        Dim Vdcsuma As Single
        Dim Nsuma As Single
        Dim Gsuma As Single
        Dim HNsuma As Single

        fila = dvEvolucion.Count - 1

        dvd = New DataView
        dvd.Table = Ds.Tables("Desagregacion")
        dvd.RowFilter = "Id_Evolucion = " & dvEvolucion(fila)("Id_Evolucion")
        ' The classes are sorted by diameter, largest first, before Ddom receives the view.
        dvd.Sort = "CD DESC"

        dd = Ddom(dvd)

        Edad = dvEvolucion(fila)("Edad")
        Ho = dvEvolucion(fila)("Ho")
        Dg = dvEvolucion(fila)("Dg")
        N = dvEvolucion(fila)("N")

        For Each row In dvd
            cd = row.Item("CD")
            ' Module1 is named explicitly because the local h hides the function.
            h = Module1.h(modelo, Edad, cd, Ho, Dg, dd, N)
            row.Item("h") = h
            row.Item("Vu") = TarifaV(modelo, cd, h)

            Vsuma += row.Item("V")
            Vdcsuma += row.Item("Vdc")
            Nsuma += row.Item("N")
            Gsuma += row.Item("G")
            HNsuma += row.Item("h") * row.Item("N")
        Next


        For Each row In dvd
            ' N-weighted mean height.
            Dim Hm As Object = HNsuma / Nsuma

            cd = row.Item("CD")
            h = row.Item("h")

            row.Item("Umadera") = Bmadera(modelo, cd, h)
            row.Item("Ucorteza") = Bcorteza(modelo, cd, Gsuma, h)
            row.Item("Urgruesas") = Brgruesas(modelo, cd, h)
            row.Item("Urfinas") = Brfinas(modelo, cd, h)
            row.Item("Uramillos") = Bramillos(modelo, cd, h)
            row.Item("Uaciculas") = Baciculas(modelo, cd, Hm, h)

            row.Item("CUmadera") = Cmadera(modelo)
            row.Item("CUcorteza") = Ccorteza(modelo)
            row.Item("CUrgruesas") = Crgruesas(modelo)
            row.Item("CUrfinas") = Crfinas(modelo)
            row.Item("CUramillos") = Cramillos(modelo)
            row.Item("CUaciculas") = Caciculas(modelo)
        Next

        For Each row In dvd
            Btotal += row.Item("Btotal")
            Dtotal += row.Item("Dtotal")
            CBtotal += row.Item("CBtotal")
            CDtotal += row.Item("CDtotal")
        Next

        dvEvolucion(fila)("V") = Vsuma
        dvEvolucion(fila)("Vdc") = Vdcsuma
        ' The extracted share is the total minus what remains after thinning; Pdc and Cdc below
        ' follow the reverse pattern, total minus extracted.
        dvEvolucion(fila)("Ve") = Vsuma - Vdcsuma
        dvEvolucion(fila)("P") = Btotal
        dvEvolucion(fila)("Pe") = Dtotal
        dvEvolucion(fila)("Pdc") = Btotal - Dtotal
        dvEvolucion(fila)("C") = CBtotal
        dvEvolucion(fila)("Ce") = CDtotal
        dvEvolucion(fila)("Cdc") = CBtotal - CDtotal

        ' The first row has no predecessor, so Vt equals V, Cc is 0 and Va is left unset.
        If fila = 0 Then
            dvEvolucion(fila)("Vt") = dvEvolucion(fila)("V")
        Else
            ' Cumulative volume adds this row's V to the previous Vt minus the previous Vdc. For
            ' example, previous Vt 200 and Vdc 150 with V 180 give Vt 230, Va 200 and Cc 30.
            dvEvolucion(fila)("Vt") = (dvEvolucion(fila)("V") + dvEvolucion(fila - 1)("Vt")) - dvEvolucion(fila - 1)("Vdc") 'Vt
            dvEvolucion(fila)("Va") = dvEvolucion(fila - 1)("Vt") 'Va
        End If

        If fila = 0 Then dvEvolucion(fila)("Cc") = 0 Else dvEvolucion(fila)("Cc") = dvEvolucion(fila)("Vt") - dvEvolucion(fila - 1)("Vt")

    End Sub
    Private Sub cmdClaraG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ' Uses the trackbar values halved, as percentages, with False as the third argument.
        RealizaClara(tbCS.Value / 2, tbCB.Value / 2, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCP.Click

    End Sub

    Private Sub chkMortalidad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMortalidad.CheckedChanged
        ' Colours the box red while mortality is enabled, as a visual cue.
        If chkMortalidad.Checked Then
            chkMortalidad.ForeColor = Color.Red
        Else
            chkMortalidad.ForeColor = Color.Navy
        End If
    End Sub



    Private Sub frmEvolucion_Activated(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkClara_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub



    Private Sub linkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabel1.LinkClicked
        Dim y As Short = dvEvolucion.Count - 1
        ' Projecting needs a remaining main stand; either count at zero or below blocks the step.
        If Not (dvEvolucion(y)("Ndc") > 0) Or Not (dvEvolucion(y)("Gdc") > 0) Then
            MessageBox.Show("No existe masa que proyectar.", "Masa principal después de clara = 0", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Panel2.Visible = True
        ' Refresh paints the busy panel before the synchronous projection blocks the UI thread.
        Me.Refresh()
        NuevaFila()
        Panel2.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub linkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabel2.LinkClicked
        Dim y As Short = dvEvolucion.Count - 1
        If Not (dvEvolucion(y)("Ndc") > 0) Or Not (dvEvolucion(y)("Gdc") > 0) Then
            MessageBox.Show("No existe masa que proyectar.", "Masa principal después de clara = 0", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Panel2.Visible = True
        Me.Refresh()
        Dim i As Short
        ' The guard above is checked once, so every one of the NumericUpDown1.Value steps runs
        ' even if the stand empties partway.
        For i = 1 To CShort(NumericUpDown1.Value)
            NuevaFila()
        Next
        Panel2.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub linkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabel3.LinkClicked
        ' Deletion is allowed only for this call, and the first row can never be removed. The
        ' thinning and final-cut captions are then relabelled with the new last age.
        dvEvolucion.AllowDelete = True
        If dvEvolucion.Count > 1 Then dvEvolucion(dvEvolucion.Count - 1).Delete()
        LinkLabel4.Text = "Clara a los " & dvEvolucion(dvEvolucion.Count - 1)("Edad") & " años"
        LinkLabel5.Text = "Corta final a los " & dvEvolucion(dvEvolucion.Count - 1)("Edad") & " años"
        DataGrid1.Select(dvEvolucion.Count - 1)
        DataGrid1.CurrentRowIndex = dvEvolucion.Count - 1
        dvEvolucion.AllowDelete = False

    End Sub

    Private Sub CollapsiblePanel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' Thins at the last age using the trackbar percentages, passing RadioButton1's state as
        ' the third argument.
        RealizaClara(tbCS.Value / 2, tbCB.Value / 2, RadioButton1.Checked)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        CortaFInal()
    End Sub

    Private Sub Label10_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        AbrirPlantilla()
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Dim frmInf As New frmInformes
        ' Same report path as Button1_Click, with the stand-evolution title.
        frmInf.CargaRTF(BuildReport(dvEvolucion, dvOrigen, "INFORME DE EVOLUCI\'d3N DE VARIABLES DE RODAL", Nombre, modelo))
        frmInf.Text = "Informe - Simulación : " & Nombre
        frmInf.MdiParent = Form.ActiveForm
        frmInf.Show()
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        ' Like cmdDesagregacion_Click, but any failure, such as a missing current row, is reported
        ' in a message box instead of escaping the handler.
        Try
            Dim frmD As New frmDesagregacion
            frmD.MdiParent = Form.ActiveForm
            Call frmD.dataDs(Ds)
            Call frmD.coge_Modelo(modelo)
            Call frmD.Coge_Id(dvEvolucion(DataGrid1.CurrentRowIndex).Item("Id_Evolucion"))
            frmD.Text = "Distribución diamétrica: " & Nombre & " (t = " & dvEvolucion(DataGrid1.CurrentRowIndex).Item("Edad") & ")"
            frmD.Show()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
