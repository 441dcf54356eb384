''' <summary>
''' Edits the stands in the "Estructura" table of a private copy of a DataSet: ListBox1 lists them,
''' text boxes and the model combo are bound to the current row, and curMan tracks which row the
''' estimate and simulation buttons read and write. Each estimate button checks the inputs it needs,
''' then writes a computed value into one field of the current row. The simulation button validates
''' all fields, filters dataview1 to the selected stand's Id_rodal and hands the data to a new
''' frmEvolucion window. Projects are read and written as XML against Evolucion.xsd, and closing
''' asks whether to save before exiting the application. Many focus handlers call EndCurrentEdit and
''' AcceptChanges so that pending edits reach the row before another field is edited.
''' </summary>
Public Class FrmEstructura

    ''' <summary>
    ''' The copy happens before InitializeComponent and Load, so every binding and edit works on
    ''' this copy and the caller's DataSet is left untouched. It also replaces the empty DataSet
    ''' created by the field initializer.
    ''' </summary>
    Public Sub New(ByVal dsInicial As DataSet)

        MyBase.New()

        '------------------------
        ds = dsInicial.Copy
        '------------------------

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier constructor después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set to Nothing in FrmEstructura_Closing once the save question has been answered, which
    ''' stops the question from being asked again.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds only the "Modelos" lookup table built by RellenaLista, used as the combo's source and
    ''' for the simulation window title.
    ''' </summary>
    Dim dsModelos As New DataSet

    ''' <summary>
    ''' An empty value means no file is chosen yet, so Guardar falls back to GuardarComo.
    ''' </summary>
    Dim Path As String = ""
    Dim TablaEstructura As DataTable
    Dim rowRodales As DataRow
    Dim dataview1 As New DataView
    ''' <summary>
    ''' Its Position selects the row that the estimate buttons write to and that the simulation
    ''' filters on.
    ''' </summary>
    Dim curMan As CurrencyManager

    'Almacena una ruta o la crea
    Public Sub NuevoPath(ByVal nPath As String)
        Path = nPath
        ' With an empty path ds keeps its data and only the stored path is cleared. The schema is
        ' read before the data so columns get their types before rows load.
        If Len(Path) = 0 Then Exit Sub
        ds.ReadXmlSchema(AppPath(True) & "Evolucion.xsd")
        ds.ReadXml(Path, XmlReadMode.ReadSchema)
        Me.Text = "INICIO: " & NombrePath(Path)
    End Sub

    'Al cargar el formulario
    Private Sub FrmEstructura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '----------------------------------------------------------------
        'Asignamos al dataview la tabla de estructura del dataset 
        'e indicamos al listbox que tome los datos

        dataview1.Table = ds.Tables("Estructura")
        ' The list and the text boxes bind to the table itself, while curMan comes from the (ds,
        ' "Estructura") path, which is a separate binding manager; its position is kept in step by
        ' hand in ListBox1_SelectedIndexChanged.
        'Declaramos el data manager para los cambios de filas
        curMan = CType(Me.BindingContext.Item(ds, "Estructura"), CurrencyManager)
        ListBox1.DataSource = ds.Tables("Estructura")
        ListBox1.ValueMember = "Nombre_Rodal"
        '---------------------------------------------------------------
        RellenaLista()
        ' Realiza el enlace del nombre del rodal con el textbox
        Me.txtNombre_Rodal.DataBindings.Add(New Binding("Text", ds.Tables("Estructura"), "Nombre_Rodal"))
        ' These bindings use the same table object as ListBox1, so they share its position and
        ' always show the row selected in the list.
        Me.txtHo.DataBindings.Add(New Binding("Text", ds.Tables("Estructura"), "Ho"))
        Me.txtEdad.DataBindings.Add(New Binding("Text", ds.Tables("Estructura"), "Edad"))
        Me.txtS.DataBindings.Add(New Binding("Text", ds.Tables("Estructura"), "S"))
        Me.txtN.DataBindings.Add(New Binding("Text", ds.Tables("Estructura"), "N"))
        Me.txtG.DataBindings.Add(New Binding("Text", ds.Tables("Estructura"), "G"))
        ' This works only because RellenaLista has already set the combo's DataSource and
        ' ValueMember, so the row's Modelo is matched against the "ID" column rather than the list
        ' index.
        Me.cboModelo.DataBindings.Add(New Binding("SelectedValue", ds.Tables("Estructura"), "Modelo"))

    End Sub
    'Añade un nuevo rodal
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click

        ' Commits earlier edits first, so the new row is the only pending addition.
        ds.AcceptChanges()

        rowRodales = ds.Tables("Estructura").NewRow
        rowRodales("Nombre_Rodal") = "(Nuevo Rodal)"
        rowRodales("Modelo") = 0
        rowRodales("Ho") = 0
        rowRodales("Edad") = 0
        rowRodales("N") = 0
        rowRodales("G") = 0
        rowRodales("S") = 0

        ds.Tables("Estructura").Rows.Add(rowRodales)

        ' Rows.Add appends, so with 3 existing rows the new row is at index 3 = Count - 1. Setting
        ' SelectedIndex raises SelectedIndexChanged, which moves curMan to it.
        Me.ListBox1.SelectedIndex = Me.curMan.Count - 1

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' An empty list gives SelectedIndex -1, which is not assigned to curMan.
        If ListBox1.Items.Count > 0 Then
            curMan.Position = ListBox1.SelectedIndex
        End If
    End Sub

    Private Sub cmdEstimarS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEstimarS.Click
        If IsNumeric(txtEdad.Text) Then
            If IsNumeric(txtHo.Text) Then
                ' Modelo comes from the current row and Ho and Edad from the text boxes as text.
                ' The result is rounded to 2 decimals (12.3456 becomes 12.35) and stored in the
                ' row, so the bound txtS shows it.
                ds.Tables("Estructura").Rows(curMan.Position)("S") = System.Math.Round(S(ds.Tables("Estructura").Rows(curMan.Position)("Modelo"), txtHo.Text, txtEdad.Text), 2)
                txtS.Focus()
            Else
                MsgBox("Ho incorrecta")
                txtHo.Focus()
            End If
        Else
            MsgBox("Edad incorrecta")
            txtEdad.Focus()
        End If
    End Sub
    'Estimar Ho a partir de s y t
    Private Sub cmdEstimarHo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEstimarHo.Click

        If IsNumeric(txtEdad.Text) Then
            If IsNumeric(txtS.Text) Then
                ' The result is rounded to 2 decimals and written to the row's Ho column, which
                ' the bound txtHo then displays.
                ds.Tables("Estructura").Rows(curMan.Position)("Ho") = System.Math.Round(Hod(ds.Tables("Estructura").Rows(curMan.Position)("Modelo"), 0, txtEdad.Text, txtS.Text, 0), 2)
                txtHo.Focus()
            Else
                MsgBox("S incorrecta")
                txtS.Focus()
            End If
        Else
            txtEdad.Focus()
        End If

    End Sub
    'Eliminar un rodal
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        ' At least one stand is always kept, so with Count = 1 nothing is removed.
        If curMan.Position <> -1 And curMan.Count > 1 Then
            curMan.RemoveAt(curMan.Position)
            ' Removes the deleted row from Rows entirely, so Rows(curMan.Position) indexes line up
            ' with the list again.
            ds.AcceptChanges()
        End If
    End Sub

    'Simulación
    Private Sub btnIniciaSimulacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIniciaSimulacion.Click

        ParentForm.Refresh()
        ' Clears error marks left by a previous failed attempt before validating again.
        ErrorProvider1.SetError(txtEdad, "")
        ErrorProvider1.SetError(txtHo, "")
        ErrorProvider1.SetError(txtS, "")
        ErrorProvider1.SetError(txtN, "")
        ErrorProvider1.SetError(txtG, "")
        ds.AcceptChanges()

        'Pasamos la posición al puntero

        If Not curMan.Position = -1 Then
            dataview1.Table = ds.Tables("Estructura")
            ' Builds a filter such as "Id_rodal = 7", so the view holds only the selected stand.
            dataview1.RowFilter = "Id_rodal = " & ds.Tables("Estructura").Rows(curMan.Position)("Id_rodal")
        Else
            Exit Sub
        End If
        ' El listbox no contiene nada
        If ListBox1.Items.Count = 0 Then
            MsgBox("No hay ningún rodal seleccionado", MsgBoxStyle.Information, "Rodal no seleccionado")
            Exit Sub
        End If

        ' AndAlso makes CShort/CSng run only on numeric text. Age must be at least 10 ("9" fails,
        ' "10" passes), and every other field must be above zero. Checks run in order and stop at
        ' the first failure.
        If IsNumeric(txtEdad.Text) AndAlso CShort(txtEdad.Text) > 9 Then
            If IsNumeric(txtHo.Text) AndAlso CSng(txtHo.Text) > 0 Then
                If IsNumeric(txtS.Text) AndAlso CSng(txtS.Text) > 0 Then
                    If IsNumeric(txtN.Text) AndAlso CSng(txtN.Text) > 0 Then
                        If IsNumeric(txtG.Text) AndAlso CSng(txtG.Text) > 0 Then
                            'OK
                        Else
                            ErrorProvider1.SetError(txtG, "G no correcta")
                            txtG.Focus()
                            Exit Sub
                        End If

                    Else
                        txtN.Focus()
                        ErrorProvider1.SetError(txtN, "N no correcta")
                        Exit Sub
                    End If
                Else
                    ErrorProvider1.SetError(txtS, "IS no correcto")
                    txtS.Focus()
                    Exit Sub
                End If
            Else
                ErrorProvider1.SetError(txtHo, "Ho no correcta")
                txtHo.Focus()
                Exit Sub
            End If
        Else
            ErrorProvider1.SetError(txtEdad, "Edad no correcta")
            txtEdad.Focus()
            Exit Sub
        End If


        Dim formEvo As New frmEvolucion
        formEvo.dataDs(ds)
        formEvo.chkMortalidad.Checked = Me.chkClaraPrevia.Checked
        formEvo.dataV(dataview1)
        ' Combo indexes follow the order rows were added in RellenaLista, so SelectedIndex 0 is
        ' the "Betula alba" row, not ID "0".
        formEvo.Text = "Simulación: " & dsModelos.Tables("Modelos").Rows(cboModelo.SelectedIndex)("Modelo") & " - " & txtNombre_Rodal.Text
        ' The simulation window becomes an MDI child of whichever form is active at this moment.
        formEvo.MdiParent = Form.ActiveForm
        formEvo.Show()

    End Sub

    Private Sub cmdEstimarG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEstimarG.Click

        If IsNumeric(txtEdad.Text) Then
            If IsNumeric(txtHo.Text) Then
                'G = Gi(Modelo, Edad, h0, N, S), t es la edad del modelo
                Dim G As Single = System.Math.Round(Gi(Me.ds.Tables("Estructura").Rows(curMan.Position)("Modelo"), txtEdad.Text, txtHo.Text, txtN.Text, txtS.Text), 3)
                ' Rounded to 3 decimals. A result of 0 is the case reported below as "could not
                ' estimate".
                Me.ds.Tables("Estructura").Rows(curMan.Position)("G") = G
                If G = 0 Then
                    MsgBox("El modelo no pudo estimar G para esa edad. Incremente el valor de la edad", MsgBoxStyle.Information, "Imposible estimar")
                End If
                txtG.Focus()
            Else
                MsgBox("Ho incorrecta")
                txtHo.Focus()
            End If
        Else
            txtEdad.Focus()
        End If

    End Sub
    'Nuevo proyecto
    Public Sub Nuevo()
        ' Path is left unchanged, so the template file nuevo.xmlsys is never overwritten unless
        ' Path was already set.
        ds.ReadXmlSchema(AppPath(True) + "Evolucion.xsd")
        ds.ReadXml(AppPath(True) + "nuevo.xmlsys")

    End Sub
    'Abrir proyecto
    Public Sub Abrir()
        Try
            ' Cancelling the dialog loads the new-project template instead. Any read error is
            ' shown in a message box, and Finally restores the cursor even after an exception.
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Path = OpenFileDialog1.FileName
                ' Repaints once the dialog has closed, before the possibly slow load.
                Me.Refresh()
                If Len(Path) > 0 Then
                    ParentForm.Cursor = Cursors.WaitCursor
                    ds.ReadXmlSchema(AppPath(True) & "Evolucion.xsd")
                    ds.ReadXml(Path)
                    Me.Text = "Rodales: " & NombrePath(Path)
                    ParentForm.Cursor = Cursors.Default
                End If
            Else
                Nuevo()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ParentForm.Cursor = Cursors.Default
        End Try


    End Sub
    'Guardar proyecto
    Public Sub Guardar()
        If Path <> "" Then
            ds.WriteXml(Path)
        Else
            GuardarComo()
        End If
    End Sub
    'Guardar proyecto como
    Public Sub GuardarComo()
        ' Unless the title says "Nuevo proyecto", the dialog opens with the current path
        ' preselected.
        If Me.Text <> "Nuevo proyecto" Then
            SaveFileDialog1.FileName = Path
        End If
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path = SaveFileDialog1.FileName
            If Len(Path) > 0 Then
                ds.WriteXml(Path)
                Me.Text = "INICIO: " & NombrePath(Path)
            End If
        End If
    End Sub
    Private Sub FrmEstructura_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Yes and No both end the whole application, not just this form. Cancel, or cancelling
        ' the save dialog after Yes, keeps it open.
        ' Application.Exit raises Closing again; once answered (ds is Nothing) it is not asked again.
        If ds Is Nothing Then Exit Sub
        Select Case MessageBox.Show("¿Desea guardar los cambios actuales?", "¿Desea guardar los cambios?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case Windows.Forms.DialogResult.Yes
                Guardar()
                ' Path is still empty only if the save dialog was cancelled, and then closing is
                ' cancelled too.
                If Path = "" Then e.Cancel = True : Exit Sub
                ds = Nothing
                Application.Exit()
            Case Windows.Forms.DialogResult.No
                ds = Nothing
                Application.Exit()
            Case Windows.Forms.DialogResult.Cancel
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' Must run only once per form: adding a second table named "Modelos" throws. IDs "0" to "5"
    ''' are stored as strings, and rows are added in alphabetical order of display name, so list
    ''' position and ID differ.
    ''' </summary>
    Private Sub RellenaLista()
        dsModelos.Tables.Add(New DataTable("Modelos"))
        dsModelos.Tables("Modelos").Columns.Add("ID", System.Type.GetType("System.String"))
        dsModelos.Tables("Modelos").Columns.Add("Modelo", System.Type.GetType("System.String"))

        Dim NewRow1 As DataRow = dsModelos.Tables("Modelos").NewRow()
        NewRow1("ID") = "0"
        NewRow1("Modelo") = "Pinus radiata"

        Dim NewRow2 As DataRow = dsModelos.Tables("Modelos").NewRow()
        NewRow2("ID") = "1"
        NewRow2("Modelo") = "Pinus sylvestris"

        Dim NewRow3 As DataRow = dsModelos.Tables("Modelos").NewRow()
        NewRow3("ID") = "2"
        NewRow3("Modelo") = "Pinus pinaster (interior)"

        Dim NewRow4 As DataRow = dsModelos.Tables("Modelos").NewRow()
        NewRow4("ID") = "3"
        NewRow4("Modelo") = "Pinus pinaster (costa)"

        Dim NewRow5 As DataRow = dsModelos.Tables("Modelos").NewRow()
        NewRow5("ID") = "4"
        NewRow5("Modelo") = "Betula alba"

        Dim NewRow6 As DataRow = dsModelos.Tables("Modelos").NewRow()
        NewRow6("ID") = "5"
        NewRow6("Modelo") = "Quercus robur"

        dsModelos.Tables("Modelos").Rows.Add(NewRow5)
        dsModelos.Tables("Modelos").Rows.Add(NewRow4)
        dsModelos.Tables("Modelos").Rows.Add(NewRow3)
        dsModelos.Tables("Modelos").Rows.Add(NewRow1)
        dsModelos.Tables("Modelos").Rows.Add(NewRow2)
        dsModelos.Tables("Modelos").Rows.Add(NewRow6)
        ' DataSource is set before DisplayMember and ValueMember, so the combo already has the
        ' table when the members are resolved.
        cboModelo.DataSource = dsModelos.Tables("Modelos")
        cboModelo.DisplayMember = "Modelo"
        cboModelo.ValueMember = "ID"
    End Sub
    'Estimar número de pies
    Private Sub cmdEstimarN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEstimarN.Click
        If IsNumeric(txtEdad.Text) Then
            If IsNumeric(txtHo.Text) Then
                If CSng(txtG.Text) > 0 Then
                    ' The model argument is the constant 1, not the row's Modelo. The result goes
                    ' to txtN.Text; it reaches the row through the binding when txtN_GotFocus
                    ' calls EndCurrentEdit.
                    txtN.Text = N(1, txtHo.Text, txtEdad.Text, txtG.Text)
                    ' Compares the text with 0; a zero result is the case reported as impossible
                    ' to estimate.
                    If txtN.Text = 0 Then
                        MsgBox("El modelo no pudo estimar N para esa edad. Incremente el valor de la edad", MsgBoxStyle.Information, "Imposible estimar")
                    End If
                    txtN.Focus()
                Else
                    MsgBox("G incorrecta")
                    txtG.Focus()
                End If
            Else
                MsgBox("Ho incorrecta")
                txtHo.Focus()
            End If
        Else
            txtEdad.Focus()
        End If
    End Sub

    Public Function modeloLeft(ByVal str As String) As String
        ' Returns the first character, e.g. "12" gives "1"; an empty string gives "".
        Return Mid(str, 1, 1)
    End Function

    Private Sub txtEdad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEdad.GotFocus
        ' Commits the row changes made so far before the age is edited.
        ds.AcceptChanges()
    End Sub

    Private Sub cboModelo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboModelo.GotFocus
        ds.AcceptChanges()
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub txtNombre_Rodal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre_Rodal.TextChanged

    End Sub

    Private Sub txtNombre_Rodal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre_Rodal.LostFocus
        ' Pushes the edited name into the row when leaving the box, so ListBox1 shows the new
        ' name.
        curMan.EndCurrentEdit()
    End Sub

    Private Sub txtEdad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEdad.TextChanged

    End Sub

    Private Sub txtHo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHo.GotFocus
        ' EndCurrentEdit first writes the pending value from the bound control into the row.
        ' AcceptChanges then commits it; run in the reverse order, that pending value would be
        ' left uncommitted.
        curMan.EndCurrentEdit()
        ds.AcceptChanges()
    End Sub

    Private Sub txtG_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG.GotFocus
        curMan.EndCurrentEdit()
        ds.AcceptChanges()
    End Sub

    Private Sub txtN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN.GotFocus
        curMan.EndCurrentEdit()
        ds.AcceptChanges()
    End Sub

    Private Sub txtS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtS.GotFocus
        curMan.EndCurrentEdit()
        ds.AcceptChanges()
    End Sub

    Private Sub txtHo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHo.TextChanged

    End Sub
End Class
