' Event handlers for the results section of the evolution form. Most of them act on dvEvolucion:
' the current grid row or the last row. They pass it, together with the shared Ds, modelo and
' Nombre, to secondary forms: a product dialog, an NPV/IRR dialog and a chart. Other handlers
' reset the table, mark the last row when chkMortalidad is checked, switch between the grid and
' the Rt1 legend, and start thinning, final cut or template loading.
Partial Public Class frmEvolucion
    Inherits System.Windows.Forms.Form

#Region "Sub's para resultados"
    Private Sub LinkLabel9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        Try
            ' The dialog opens only when the current row's Ve is above zero; otherwise a warning
            ' names that row's Edad. Any exception, for example a bad row index, ends in an error
            ' box.
            If dvEvolucion.Item(DataGrid1.CurrentRowIndex)("Ve") > 0 Then
                Dim FormVariables As New frmCP
                FormVariables.dataDs(Ds)
                FormVariables.FijaModelo(modelo)
                Dim vId As New ArrayList, vEdad As New ArrayList
                ' Coge_Id takes lists, so the single current row is wrapped as one-element lists
                ' of its id and age.
                vId.Add(dvEvolucion.Item(DataGrid1.CurrentRowIndex)("Id_Evolucion"))
                vEdad.Add(dvEvolucion.Item(DataGrid1.CurrentRowIndex)("Edad"))
                Call FormVariables.Coge_Id(vId, vEdad, Nombre, 0, True)
                FormVariables.Text = "Clasificación de productos: " & Nombre & " (t = " & dvEvolucion.Item(DataGrid1.CurrentRowIndex)("Edad") & ")"
                FormVariables.formPadre = Me.ParentForm
                FormVariables.ShowDialog()
            Else
                Call MessageBox.Show("No existe masa extraida en el año " & dvEvolucion.Item(DataGrid1.CurrentRowIndex)("Edad"), "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch Ex As Exception
            ' Restores the cursor in case the failure left a wait cursor showing.
            Me.Cursor = Cursors.Default
            Call MessageBox.Show(Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LinkLabel10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        ' Deletion is enabled only for this loop. Item 0 is removed each time because the view
        ' shrinks after every Delete. It is disabled again afterwards.
        dvEvolucion.AllowDelete = True
        While dvEvolucion.Count > 0
            dvEvolucion.Item(0).Delete()
        End While
        dvEvolucion.AllowDelete = False

        ' The table is empty at this point, so the CheckedChanged handler will not mark any row.
        ' The checkbox state is set before the first row is recreated.
        Me.chkMortalidad.Checked = True
        AñadirPrimeraFila()

        ' Both labels take the Edad of the last row, which after the reset is the row
        ' AñadirPrimeraFila just added.
        Me.LinkLabel4.Text = "Clara a los " & dvEvolucion.Item(dvEvolucion.Count - 1).Item("Edad") & " años"
        Me.LinkLabel5.Text = "Corta final a los " & dvEvolucion.Item(dvEvolucion.Count - 1).Item("Edad") & " años"


    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        Dim fVAN As New frmVAN
        fVAN.dataDs(Ds)
        fVAN.Set_ID(Id)
        ' The last row's Edad is passed as the final-cut age.
        fVAN.Set_CF(dvEvolucion.Item(dvEvolucion.Count - 1).Item("Edad"))
        fVAN.FijaModelo(modelo)
        fVAN.Text = "Calcular VAN y TIR: " & Nombre
        fVAN.ShowDialog()
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub LinkLabel12_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        ' With no variables checked no chart opens, but the cursor is still restored.
        If Me.CheckedListBox1.CheckedItems.Count > 0 Then

            Dim fGraph As New frmGraphs
            fGraph.MdiParent = Form.ActiveForm
            fGraph.FijaModelo(modelo)
            fGraph.Text = "Gráfica: " & Nombre
            ' CargaNuevoDatos builds one curve per checked variable, with Edad on the x axis.
            fGraph.CargaNuevoDatos(dvEvolucion, Me.CheckedListBox1.CheckedItems)
            Me.WindowState = FormWindowState.Maximized
            fGraph.Show()

        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkMortalidad_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMortalidad.CheckedChanged
        If Me.chkMortalidad.Checked = True And dvEvolucion.Count > 0 Then
            ' Only checking has an effect: the last row's ttuc becomes 901 and EndEdit commits it.
            ' Unchecking leaves the value as it is.
            Dim ultima As Int16 = dvEvolucion.Count - 1
            dvEvolucion.Item(ultima).Item("ttuc") = 901
            dvEvolucion.Item(ultima).EndEdit()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The button caption is the only record of which panel is in front. The width change is
        ' undone on the next click, so two clicks restore the grid's width.
        If Me.Button2.Text = "Ver leyenda" Then
            ' Mostramos la leyenda : 
            Me.Rt1.BringToFront()
            Me.Button2.Text = "Ocultar leyenda"
            Me.DataGrid1.Width = Me.DataGrid1.Width - Me.Rt1.Width
        Else
            ' Mostramos los datos 
            Me.DataGrid1.BringToFront()
            Me.Button2.Text = "Ver leyenda"
            Me.DataGrid1.Width = Me.DataGrid1.Width + Me.Rt1.Width
        End If
    End Sub


    Private Sub Rt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rt1.TextChanged

    End Sub


    Private Sub collapsiblePanelBar1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles collapsiblePanelBar1.Paint

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        Me.Cursor = Cursors.WaitCursor
        ' Both trackbar values are halved, so a value of 5 is passed as 2.5.
        Call RealizaClara(Me.tbCS.Value / 2.0F, Me.tbCB.Value / 2.0F, Me.RadioButton1.Checked)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        Call CortaFInal()
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        Call AbrirPlantilla()
    End Sub


#End Region


End Class
