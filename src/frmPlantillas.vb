''' <summary>
''' A Windows Forms editor for a template whose "Intervenciones" table holds one row per
''' intervention. The list box, four text boxes and two radio buttons show the selected row. The
''' list box's selected index is copied into curMan.Position, and that position indexes dataview1
''' whenever a handler writes a field. Nuevo or one of the Abrir overloads fills dP. Load binds to
''' whatever table exists then, and if the table is absent the failure is silently swallowed.
''' Guardar writes XML with its schema, and Closing relies on HasChanges to decide whether to
''' prompt.
''' </summary>
Public Class frmPlantillas

    Private dP As New DataSet
    ''' <summary>
    ''' An unsorted, unfiltered view over the same table. Its row order matches the list box's
    ''' items, so a list position can index it directly.
    ''' </summary>
    Private dataview1 As DataView = New DataView
    ''' <summary>
    ''' Holds the last file read or written. Guardar uses it to prefill the save dialog.
    ''' </summary>
    Private path As String

    ''' <summary>
    ''' Obtained for (dP, "Intervenciones"). Its Position is set by hand from ListBox1.SelectedIndex
    ''' before it is used as a row index.
    ''' </summary>
    Private curMan As CurrencyManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' New rows start with both percentages at 0, an empty condition and Infinita True, so
        ' RadioButton2 shows as checked. Selecting the last item raises SelectedIndexChanged,
        ' which moves curMan to the new row.
        Dim r As DataRow = Me.dP.Tables("Intervenciones").NewRow
        r.Item("Tipo") = "(nueva corta)"
        r.Item("Genera1") = 0
        r.Item("Genera2") = 0
        r.Item("Infinita") = True
        r.Item("Condicion") = ""
        r.Item("Ejecutada") = False
        Me.dP.Tables("Intervenciones").Rows.Add(r)
        Me.ListBox1.SelectedIndex = Me.ListBox1.Items.Count - 1
    End Sub

    Private Sub frmPlantillas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Me.ListBox1.DataSource = Me.dP.Tables("Intervenciones")
            Me.ListBox1.DisplayMember = "Tipo"
            Me.ListBox1.ValueMember = "Id"
            Me.curMan = Me.BindingContext(Me.dP, "Intervenciones")
            Me.dataview1.Table = Me.dP.Tables("Intervenciones")


            ' Genera1 and Genera2 are the two percentages checked by the Validating handlers
            ' below.
            Me.txtCS.DataBindings.Add(New Binding("Text", Me.dP.Tables("Intervenciones"), "Genera1"))
            Me.txtCB.DataBindings.Add(New Binding("Text", Me.dP.Tables("Intervenciones"), "Genera2"))
            Me.txtNombre.DataBindings.Add(New Binding("Text", Me.dP.Tables("Intervenciones"), "Tipo"))
            Me.txtCondicion.DataBindings.Add(New Binding("Text", Me.dP.Tables("Intervenciones"), "Condicion"))

            ' RadioButton1 is the default. It is overridden when a row exists: Infinita True
            ' checks RadioButton2 and False checks RadioButton1.
            Me.RadioButton1.Checked = True
            If Me.ListBox1.Items.Count > 0 Then
                Me.curMan.Position = Me.ListBox1.SelectedIndex
                If Me.dP.Tables("Intervenciones").Rows(Me.curMan.Position)("Infinita") Then
                    Me.RadioButton2.Checked = True
                Else
                    Me.RadioButton1.Checked = True
                End If
            End If
        Catch
        End Try

    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        ' At least one row is always kept: with a single row, Delete does nothing.
        If Me.curMan.Count > 1 Then
            Me.curMan.RemoveAt(Me.curMan.Position)

        End If

    End Sub

    Private Sub cmdMete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMete.Click

        ' The dialog starts from the current condition text. An empty result leaves the stored
        ' condition unchanged, so the condition cannot be cleared this way.
        Dim dlg As New frmPlantillas2()
        dlg.Condiciones = Me.txtCondicion.Text
        dlg.ShowDialog()
        If dlg.Condiciones.Length > 0 Then
            If Me.curMan.Position <> -1 Then
                Me.dataview1(Me.curMan.Position)("Condicion") = dlg.Condiciones
                ' Commits the edit so the bound text box and HasChanges see the new condition.
                Me.dataview1(Me.curMan.Position).EndEdit()
            End If
        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try


            ' Repeats Load's radio logic for the newly selected row. It reads through dataview1 at
            ' the synced position, and any exception is swallowed.
            Me.RadioButton1.Checked = True
            If Me.ListBox1.Items.Count > 0 Then
                Me.curMan.Position = Me.ListBox1.SelectedIndex
                If Me.dataview1(Me.curMan.Position)("Infinita") Then
                    Me.RadioButton2.Checked = True
                Else
                    Me.RadioButton1.Checked = True
                End If
            End If
        Catch
        End Try
    End Sub

    Public Sub Nuevo()
        ' Only the schema is read, so the table starts empty apart from the default row added
        ' below. Guardar compares the exact title text set here to recognise an unsaved new
        ' template.
        Me.dP.ReadXmlSchema(AppPath(True) + "nuevaplantilla.xmlsys")
        Me.Text = "Esquemas selvícolas: (Nueva Plantilla)"

        Dim r As DataRow = Me.dP.Tables("Intervenciones").NewRow
        r.Item("Tipo") = "(nueva corta)"
        r.Item("Genera1") = 0
        r.Item("Genera2") = 0
        r.Item("Infinita") = True
        r.Item("Condicion") = ""
        r.Item("Ejecutada") = False
        Me.dP.Tables("Intervenciones").Rows.Add(r)
        Me.ListBox1.SelectedIndex = Me.ListBox1.Items.Count - 1

    End Sub
    Public Sub Abrir()

        ' Cancelling the open dialog falls back to Nuevo, so the form still gets a fresh template.
        If Me.OpenFileDialog1.ShowDialog = DialogResult.OK Then
            path = Me.OpenFileDialog1.FileName
            If Len(path) > 0 Then
                dP.ReadXml(path, System.Data.XmlReadMode.ReadSchema)
                Me.Text = "Esquemas selvícolas: " + NombrePath(path)

            End If
        Else
            Me.Nuevo()
        End If


    End Sub
    ''' <summary>
    ''' Opens a known file without a dialog. An empty path leaves dP untouched.
    ''' </summary>
    Public Sub Abrir(ByVal _path As String)

        path = _path
        If Len(path) > 0 Then
            dP.ReadXml(path, System.Data.XmlReadMode.ReadSchema)
            Me.Text = "Esquemas selvícolas: " + NombrePath(path)

        End If

    End Sub

    Public Sub Guardar()

        ' The dataset is marked unchanged only once written, so a cancelled save dialog leaves
        ' HasChanges True on close.
        ' si no es nuevo


        If Me.Text <> "Esquemas selvícolas: (Nueva Plantilla)" Then
            ' The dialog is prefilled with the previous path for files that are not new. For a new
            ' template it opens without one.
            Me.SaveFileDialog1.FileName = path
        End If


        If Me.SaveFileDialog1.ShowDialog = DialogResult.OK Then

            path = Me.SaveFileDialog1.FileName
            If Len(path) > 0 Then
                dP.WriteXml(path, System.Data.XmlWriteMode.WriteSchema)
                ' Closing calls Guardar and then checks HasChanges. Resetting the change state
                ' here is what tells Closing that the write completed.
                dP.AcceptChanges()
                Me.Text = "Esquemas selvícolas: " + NombrePath(path)

            End If

        End If

    End Sub

    Private Sub txtEjecucion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' The save menu item runs the same path as the "Yes" answer when closing.
        Me.Guardar()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.Close()
    End Sub

    Private Sub txtCB_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCB.Validating
        ' The old error is cleared first so a corrected value removes the icon. Each value must
        ' lie in 0–100 and, together with txtCS, sum to at most 100. For example, 60 and 50 gives
        ' 110, which is rejected, while 60 and 40 is accepted. Setting e.Cancel keeps focus in the
        ' box.
        Me.ErrorProvider1.SetError(Me.txtCB, "")
        Try
            If CType(Me.txtCB.Text, Double) > 100.0# Or CType(Me.txtCB.Text, Double) < 0.0# Then
                Me.ErrorProvider1.SetError(Me.txtCB, "Valor incorrecto")
                e.Cancel = True

            Else
                If CType(Me.txtCB.Text, Double) + CType(Me.txtCS.Text, Double) > 100 Then
                    Me.ErrorProvider1.SetError(Me.txtCB, "La suma del porcentaje de clara por lo bajo y clara sistemática no debe ser superior a 100")
                    e.Cancel = True
                End If

            End If
        Catch ex As System.InvalidCastException
            ' A non-numeric entry in either box makes CType throw. The sum check also parses
            ' txtCS, so a bad txtCS can surface here too.
            Me.ErrorProvider1.SetError(Me.txtCB, "Lo que ha introducido no es un número")
            e.Cancel = True
        End Try
    End Sub

    Private Sub txtCS_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCS.Validating

        ' Applies the same rules as txtCB_Validating, with the error shown on txtCS.
        Me.ErrorProvider1.SetError(Me.txtCS, "")
        Try
            If CType(Me.txtCS.Text, Double) > 100.0# Or CType(Me.txtCS.Text, Double) < 0.0# Then
                Me.ErrorProvider1.SetError(Me.txtCS, "Valor incorrecto")
                e.Cancel = True

            Else
                If CType(Me.txtCB.Text, Double) + CType(Me.txtCS.Text, Double) > 100 Then
                    Me.ErrorProvider1.SetError(Me.txtCS, "La suma del porcentaje de clara por lo bajo y clara sistemática no debe ser superior a 100")
                    e.Cancel = True
                End If

            End If
        Catch ex As System.InvalidCastException
            Me.ErrorProvider1.SetError(Me.txtCS, "Lo que ha introducido no es un número")
            e.Cancel = True
        End Try
    End Sub

    Private Sub frmPlantillas_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Yes saves, No discards, Cancel (or cancelling the save dialog) keeps the form open.
        If Me.dP.HasChanges() Then
            Select Case MessageBox.Show("¿Desea guardar los cambios actuales?", "¿Desea guardar los cambios?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    Me.Guardar()
                    ' A cancelled or failed save leaves changes pending, so the close is aborted
                    ' rather than losing them.
                    If Me.dP.HasChanges() Then e.Cancel = True : Exit Sub
                    dP = Nothing
                Case DialogResult.No
                    dP = Nothing
                Case DialogResult.Cancel
                    e.Cancel = True

            End Select
        End If
    End Sub

    Private Sub rbtY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Click runs after Checked has changed. RadioButton1 stands for Infinita False, and the
        ' row-count guard avoids indexing an empty view.
        If dP.Tables("Intervenciones").Rows.Count > 0 Then


            If Me.RadioButton1.Checked Then
                Me.dataview1(Me.curMan.Position)("Infinita") = False
            Else
                Me.dataview1(Me.curMan.Position)("Infinita") = True

            End If
        End If
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        ' RadioButton2 stands for Infinita True. It writes through dataview1 at curMan's position,
        ' mirroring RadioButton1_Click.
        If dP.Tables("Intervenciones").Rows.Count > 0 Then


            If Me.RadioButton2.Checked Then
                Me.dataview1(Me.curMan.Position)("Infinita") = True
            Else
                Me.dataview1(Me.curMan.Position)("Infinita") = False

            End If
        End If
    End Sub
End Class
