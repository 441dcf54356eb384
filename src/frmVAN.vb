' Computes a net present value (VAN) and an internal rate of return (TIR) for the gastos_ingresos
' rows of one Id_rodal, in a DataSet handed in through dataDs; Set_ID, Set_CF and FijaModelo are
' expected to be called before the form loads. On load it binds filtered views of that DataSet to
' four grids, reads concept lists and a default rate from Data1.xml into a second DataSet, and
' rebuilds the ingresos_madereros rows from Evolucion and Desagregacion. The user adds absolute
' expense and income rows with Button1 and Button4, and can reopen frmCP through the generated
' links, after which the timber incomes are rebuilt again. Button5 replaces the Relativo rows with
' copies of the timber incomes, applies the track bar percentages to Cantidad2, finds the rate by
' bisection over actualiza_Flujo and then discounts at the typed rate. The second DataSet is
' written back to Data1.xml after concept edits, after each calculation and on closing.
Partial Public Class frmVAN

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de llamar a InitializeComponent()

    End Sub

    Private dvOrigen As New DataView
    Dim Nombre As String
    ''' <summary>
    ''' Caller's DataSet, replaced in dataDs; every grid, every Evolucion and Desagregacion read and
    ''' every inserted row go through it.
    ''' </summary>
    Private Ds As New DataSet
    ''' <summary>
    ''' Local DataSet loaded from Dataset1.xsd and Data1.xml; it holds the concept lists and the
    ''' defecto row with the default rate, and it is the only DataSet this form writes to disk.
    ''' </summary>
    Dim Data As New DataSet
    Private dataview1 As New DataView
    Private dataview2 As New DataView
    ''' <summary>
    ''' Shows the rows flagged Relativo, which are the copies of timber income that Button5 deletes
    ''' and regenerates on each run.
    ''' </summary>
    Private dataview3 As New DataView
    ''' <summary>
    ''' Bound to a table only inside actualiza_Flujo, where it is refiltered to all rows of the
    ''' current id for discounting and for the report.
    ''' </summary>
    Private dataview4 As New DataView
    Private dataview5 As New DataView
    Private dataview6 As New DataView
    ''' <summary>
    ''' Text results kept for the report; Van is overwritten by every actualiza_Flujo call and Tir
    ''' by Calcula_TIR, so both reflect the last call made.
    ''' </summary>
    Private Van As String
    Private Tir As String
    ''' <summary>
    ''' Last year offered in the year combos and the upper age limit in Calcula_Ciclicos; it stays 1
    ''' unless Set_CF is called before Load.
    ''' </summary>
    Private CF As Short = 1
    ''' <summary>
    ''' Id_rodal used in every RowFilter of this form; it must be set through Set_ID before Load,
    ''' because the filters are built from it there.
    ''' </summary>
    Private id As Short
    ''' <summary>
    ''' Passed on to each frmCP opened here and to the report; set through FijaModelo.
    ''' </summary>
    Private Modelo As Short

    Public Sub dataDs(ByRef DsTemporal As DataSet)
        ' Keeps the reference, not a copy of the data, so rows added or deleted here change the
        ' caller's DataSet.
        Ds = DsTemporal
    End Sub

    Public Sub Set_ID(ByRef IdTemporal As Short)
        id = IdTemporal
    End Sub


    Public Sub Set_CF(ByRef CFTemporal As Short)
        CF = CFTemporal
    End Sub


    Private Sub frmVAN_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Short

        ' Start-year combos run from 0 to CF and end-year combos from 1 to CF; with CF = 30 that
        ' gives 31 start years and 30 end years.
        For i = 0 To CF
            ComboBox3.Items.Add(i)
            ComboBox4.Items.Add(i)
        Next

        For i = 1 To CF
            ComboBox5.Items.Add(i)
            ComboBox6.Items.Add(i)
        Next

        ' Selecting index 0 gives each combo numeric text, which Button1 and Button4 convert
        ' before checking anything else.
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedIndex = 0

        ' The schema is read first so that Data1.xml, when present, loads into typed tables;
        ' without the file the tables exist but are empty.
        Data.ReadXmlSchema(AppPath(True) & "Dataset1.xsd")
        If (System.IO.File.Exists(AppPath(True) & "Data1.xml")) Then
            Data.ReadXml(AppPath(True) & "Data1.xml")
        End If

        ' The three views on gastos_ingresos split one table into user expenses (Relativo false,
        ' Gasto true), user incomes (Relativo false, Gasto false) and generated rows (Relativo
        ' true); AllowNew is off, so rows come only from the buttons, while the grids may delete
        ' them.
        dataview1.Table = Ds.Tables("gastos_ingresos")
        dataview1.RowFilter = "Id_rodal = " & id.ToString & " AND " _
                              & "Relativo = false AND " _
                              & "Gasto=true"
        dataview1.Sort = "Edad Asc"
        dataview1.AllowNew = False
        dataview1.AllowDelete = True
        DataGrid1.DataSource = dataview1

        dataview2.Table = Ds.Tables("gastos_ingresos")
        dataview2.RowFilter = "Id_rodal = " & id.ToString & " AND " _
                              & "Relativo = false AND " _
                              & "Gasto=false"
        dataview2.Sort = "Edad Asc"
        dataview2.AllowNew = False
        dataview2.AllowDelete = True
        DataGrid2.DataSource = dataview2

        dataview3.Table = Ds.Tables("gastos_ingresos")
        dataview3.RowFilter = "Id_rodal = " & id.ToString & " AND " _
                              & "Relativo = true"
        dataview3.Sort = "Edad Asc"
        dataview3.AllowNew = False
        dataview3.AllowDelete = True
        DataGrid3.DataSource = dataview3

        ' dataview5 must be bound before Cargar_ingresos_madereros runs, because that method
        ' clears the old rows by deleting through this view.
        dataview5.Table = Ds.Tables("ingresos_madereros")
        dataview5.RowFilter = "Id_rodal = " & id.ToString
        dataview5.Sort = "Edad Asc"
        dataview5.AllowNew = False
        dataview5.AllowDelete = True
        DataGrid4.DataSource = dataview5

        dataview6.Table = Data.Tables("defecto")
        ' Binding to the defecto table shows the tir column of its current row as the rate in
        ' TextBox3; edits there flow back into Data and are saved with it.
        TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Data.Tables("defecto"), "tir"))

        ComboBox1.DataSource = Data.Tables("conceptos_coste")
        ComboBox1.DisplayMember = "nombre"
        ComboBox2.DataSource = Data.Tables("conceptos_ingreso")
        ComboBox2.DisplayMember = "nombre"

        'Se cargar los ingresos madereros en el datagrid
        Cargar_ingresos_madereros()

        'A partir de aqui carga los enlaces para recalcular las cortas
        'cuyos valores se modifcan desde la ventana CP
        Cargar_link_CF()

    End Sub

    ''' <summary>
    ''' Adds one "Recalcular corta" link per Evolucion row with Ne &gt; 0, each tagged with its row
    ''' for LinkCorta_LinkClicked. With no such rows, Label15 stays visible and LinkLabel1 is not
    ''' added.
    ''' </summary>
    Private Sub Cargar_link_CF()
        ' cont is the vertical offset of the next link, in steps of 24 pixels, and desp is how
        ' much the panel grows for each new link.
        Try

            Dim cont, desp As Integer
            cont = 0
            desp = 0

            Dim dw As New DataView
            dw.Table = Ds.Tables("Evolucion")
            dw.RowFilter = "Id_rodal = " & id.ToString
            Dim row As DataRowView
            For Each row In dw
                If row("Ne") > 0 Then
                    If cont = 0 Then
                        ' Done only on the first qualifying row, so LinkLabel1 is shown only when
                        ' at least one per-cut link follows it.
                        CollapsiblePanel5.Controls.Add(LinkLabel1)
                        Label15.Visible = False
                    End If
                    Dim Idev As Integer = row("Id_Evolucion")
                    Dim ed As Integer = row("Edad")
                    Dim lnkLabel As New LinkLabel
                    With CollapsiblePanel5
                        ' The panel grows only after cont passes 360: links 1 to 16 sit at y = 80,
                        ' 104, … 440 within the existing height, and from link 17 on each link
                        ' adds 24 pixels.
                        .Height = .Height + desp
                        lnkLabel.Location = New System.Drawing.Point(24, 80 + cont)
                        lnkLabel.Name = "LinkLabel2"
                        lnkLabel.Size = New System.Drawing.Size(144, 16)
                        lnkLabel.TabIndex = 8
                        lnkLabel.TabStop = True
                        lnkLabel.Text = "Recalcular corta " & ed & " años"
                        ' The DataRowView is stored so LinkCorta_LinkClicked can read Id_Evolucion
                        ' and Edad of this exact row, since every link shares that one handler.
                        lnkLabel.Tag = row
                        AddHandler lnkLabel.LinkClicked, AddressOf LinkCorta_LinkClicked
                        .Controls.Add(lnkLabel)
                    End With
                    cont = cont + 24
                    If cont > 360 Then
                        desp = 24
                    End If


                End If
            Next


        Catch msgerror As Exception
            Cursor = Cursors.Default
            MessageBox.Show(msgerror.Message, "Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Cargar_ingresos_madereros()
        'Primero borramos todos los ingresos madereros que hubiera
        'insertados ya en el dataset

        Try
            ' Deleting index 0 repeatedly empties the view, because each Delete drops that row
            ' from the view and the next row moves to index 0; this removes every
            ' ingresos_madereros row of this id before the rows are rebuilt.
            Do While dataview5.Count > 0
                dataview5.Delete(0)
            Loop

            Dim dw As New DataView
            dw.Table = Ds.Tables("Evolucion")
            dw.RowFilter = "Id_rodal = " & id.ToString
            Dim row As DataRowView, row1 As DataRowView
            For Each row In dw

                If row("Ne") > 0 Then
                    Dim Idev As String
                    Dim dw2 As New DataView
                    Idev = row("Id_Evolucion")
                    dw2.Table = Ds.Tables("Desagregacion")
                    ' Id_Evolucion is concatenated as text into the filter, so it must be numeric
                    ' for the expression to parse.
                    dw2.RowFilter = "Id_rodal = " & id.ToString _
                                     & " AND Id_Evolucion = " & Idev
                    Dim Precio As Single
                    Precio = 0
                    ' The price of a cut is the sum of precioT, precioS and precioD over all its
                    ' Desagregacion rows; for example, rows of 100+50+10 and 20+0+5 give 185.
                    For Each row1 In dw2
                        Precio = Precio _
                                 + row1("precioT") _
                                 + row1("precioS") _
                                 + row1("precioD")
                    Next
                    Dim newRow As DataRow = Ds.Tables("ingresos_madereros").NewRow

                    newRow("Id_rodal") = id.ToString
                    newRow("Edad") = row("Edad")
                    ' Cantidad keeps the base price and Cantidad2 starts equal to it;
                    ' CalculaCantidad2 later rescales only Cantidad2.
                    newRow("Cantidad") = Math.Round(Precio, 2)
                    newRow("Cantidad2") = Math.Round(Precio, 2)
                    ' A row with Ndc greater than zero is labelled Clara; otherwise it is labelled
                    ' Corta final.
                    If row("Ndc") > 0 Then
                        newRow("Concepto") = "Clara"
                    Else
                        newRow("Concepto") = "Corta final"
                    End If
                    ' A cut whose total is zero or less is never added, so its NewRow is simply
                    ' dropped.
                    If Precio > 0 Then
                        Ds.Tables("ingresos_madereros").Rows.Add(newRow)
                    End If
                End If
            Next
        Catch msgerror As Exception
            MessageBox.Show(msgerror.Message)
        End Try
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim newRow As DataRow
        Dim Final, Inicial As Short
        ErrorProvider1.SetError(TextBox1, "")
        ErrorProvider1.SetError(ComboBox5, "")

        ' And does not short-circuit, so both combo texts are converted even for a non-cyclic row,
        ' but the year order is enforced only for cyclic rows.
        If Convert.ToInt16(ComboBox5.Text) < Convert.ToInt16(ComboBox4.Text) And CheckBox1.Checked Then
            ComboBox5.Focus()
            ErrorProvider1.SetError(ComboBox5, "El año final no puede ser inferior al año inicial")
            Exit Sub
        End If

        ' IsNumeric only decides whether a row is added; the text itself is stored as is and
        ' converted by the column type.
        If IsNumeric(TextBox1.Text) Then

            If CheckBox1.Checked Then

                Final = CShort(ComboBox5.Text)
                Inicial = CShort(ComboBox4.Text)

                newRow = Ds.Tables("gastos_ingresos").NewRow

                newRow("Id_rodal") = id.ToString
                newRow("Concepto") = ComboBox1.Text
                newRow("Edad") = ComboBox4.Text
                newRow("Cantidad") = TextBox1.Text
                newRow("Cantidad2") = TextBox1.Text
                newRow("Ciclico") = CheckBox1.Checked.ToString
                ' Periodo counts years inclusively: start 3 and end 7 give 1 + (7 - 3) = 5 yearly
                ' payments from year 3.
                newRow("Periodo") = 1 + (Final - Inicial)
                ' Gasto True with Relativo False puts the row into dataview1 and its grid, where
                ' CalculaCantidad2 applies TrackBar3.
                newRow("Gasto") = "True"
                newRow("Relativo") = "False"
                Ds.Tables("gastos_ingresos").Rows.Add(newRow)
            Else
                newRow = Ds.Tables("gastos_ingresos").NewRow

                newRow("Id_rodal") = id.ToString
                newRow("Concepto") = ComboBox1.Text
                newRow("Edad") = ComboBox4.Text
                newRow("Cantidad") = TextBox1.Text
                newRow("Cantidad2") = TextBox1.Text
                newRow("Ciclico") = CheckBox1.Checked.ToString
                ' A one-off row gets Periodo 1, which actualiza_Flujo reads only for cyclic rows.
                newRow("Periodo") = 1
                newRow("Gasto") = "True"
                newRow("Relativo") = "False"

                Ds.Tables("gastos_ingresos").Rows.Add(newRow)

            End If

        Else
            TextBox1.Focus()
            ErrorProvider1.SetError(TextBox1, "Valor no numérico")

        End If
    End Sub

    Private Sub collapsiblePanelBar1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles collapsiblePanelBar1.Paint

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim Nuevo_frmRejilla As New frmRejilla

        '-> Ponemos el valor de la variable al nombre que 
        '-> llevara la ventana
        Nuevo_frmRejilla.Set_Ds(Data)
        ' frmRejilla edits the conceptos_coste table of Data, which is the list behind ComboBox1;
        ' saving after the dialog closes keeps the edits in Data1.xml.
        Nuevo_frmRejilla.Set_Tabla("conceptos_coste")

        Nuevo_frmRejilla.ShowDialog()

        ' Creates the AppPath(False) folder if it is absent before writing Data1.xml under
        ' AppPath(True); the same pair of steps appears wherever Data is saved.
        If Not System.IO.Directory.Exists(AppPath(False)) Then
            System.IO.Directory.CreateDirectory(AppPath(False))
        End If
        Data.WriteXml(AppPath(True) & "Data1.xml")

    End Sub

    Private Sub CollapsiblePanelBar2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CollapsiblePanelBar2.Paint

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim Nuevo_frmRejilla As New frmRejilla

        '-> Ponemos el valor de la variable al nombre que 
        '-> llevara la ventana
        Nuevo_frmRejilla.Set_Ds(Data)
        ' Same flow as Button2, but for conceptos_ingreso, the list behind ComboBox2.
        Nuevo_frmRejilla.Set_Tabla("conceptos_ingreso")

        Nuevo_frmRejilla.ShowDialog()

        If Not System.IO.Directory.Exists(AppPath(False)) Then
            System.IO.Directory.CreateDirectory(AppPath(False))
        End If
        Data.WriteXml(AppPath(True) & "Data1.xml")


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click


        Dim newRow As DataRow
        Dim Final, Inicial As Short
        ErrorProvider1.SetError(TextBox2, "")
        ErrorProvider1.SetError(ComboBox6, "")

        ' Same checks as Button1, applied to income rows taken from ComboBox2, ComboBox3,
        ' ComboBox6 and TextBox2.
        If Convert.ToInt16(ComboBox6.Text) < Convert.ToInt16(ComboBox3.Text) And CheckBox2.Checked Then
            ComboBox6.Focus()
            ErrorProvider1.SetError(ComboBox6, "El año final no puede ser inferior al año inicial")
            Exit Sub
        End If

        If IsNumeric(TextBox2.Text) Then
            If CheckBox2.Checked Then
                Final = CShort(ComboBox6.Text)
                Inicial = CShort(ComboBox3.Text)

                newRow = Ds.Tables("gastos_ingresos").NewRow

                newRow("Id_rodal") = id.ToString
                newRow("Concepto") = ComboBox2.Text
                newRow("Edad") = ComboBox3.Text
                newRow("Cantidad") = TextBox2.Text
                newRow("Cantidad2") = TextBox2.Text
                newRow("Ciclico") = CheckBox2.Checked.ToString
                newRow("Periodo") = 1 + (Final - Inicial)
                ' Gasto False with Relativo False places the row in dataview2, whose Cantidad2
                ' follows TrackBar1.
                newRow("Gasto") = "False"
                newRow("Relativo") = "False"

                Ds.Tables("gastos_ingresos").Rows.Add(newRow)
            Else
                newRow = Ds.Tables("gastos_ingresos").NewRow

                newRow("Id_rodal") = id.ToString
                newRow("Concepto") = ComboBox2.Text
                newRow("Edad") = ComboBox3.Text
                newRow("Cantidad") = TextBox2.Text
                newRow("Cantidad2") = TextBox2.Text
                newRow("Ciclico") = CheckBox2.Checked.ToString
                newRow("Periodo") = 1
                newRow("Gasto") = "False"
                newRow("Relativo") = "False"
                Ds.Tables("gastos_ingresos").Rows.Add(newRow)

            End If

        Else
            TextBox2.Focus()
            ErrorProvider1.SetError(TextBox2, "Valor no numérico")

        End If


    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ErrorProvider1.SetError(TextBox3, "")
        If IsNumeric(TextBox3.Text) Then

            'Borramos todos los ingresos madereros que hubiera
            'insertados ya en el dataset
            Do While dataview3.Count > 0
                ' Clearing the Relativo rows first keeps repeated runs from piling up duplicate
                ' timber incomes in gastos_ingresos.
                dataview3.Delete(0)
            Loop
            'Aplicamos las modificaciones desde el track bar al Dataset
            CalculaCantidad2()
            'Partiendo de la tabla ingresos_madereros que contiene
            'todoslos ingresos obtenidos por los productos obtenidos
            'en el modelo  inserta el valor de estos ingresos
            'en la tabla de gastos_ingresos
            inserta_gastos_madereros()

            ' Calcula_TIR runs before the discount at TextBox3 because each of its many
            ' actualiza_Flujo calls overwrites Van and the Flujo column; the call that follows
            ' leaves both at the typed rate.
            Calcula_TIR()
            'Rellenamos el VAN y el TIR
            TextBox5.Text = Tir

            ' The rate is given in percent, so 5 means 5%, and the resulting value is rounded to
            ' whole units for display.
            TextBox4.Text = CStr(Math.Round(actualiza_Flujo(CDbl(TextBox3.Text)), 0))

            If Not System.IO.Directory.Exists(AppPath(False)) Then
                System.IO.Directory.CreateDirectory(AppPath(False))
            End If

            Data.WriteXml(AppPath(True) & "Data1.xml")
        Else
            TextBox3.Focus()
            ErrorProvider1.SetError(TextBox3, "Valor no numérico")

        End If

        ' Runs whether or not the rate was valid; dataview4 is bound only by actualiza_Flujo, and
        ' the report uses whatever that call last left in Van and Tir.
        If CheckBox3.Checked And dataview4.Count > 0 Then
            dataview4.Table = Ds.Tables("gastos_ingresos")
            dataview4.RowFilter = "Id_rodal = " & id.ToString
            dataview4.Sort = "Edad Asc"

            Dim Informe As New frmInformes
            ' The report receives the selected tab as a 1-based number, this id's rows in age
            ' order, the model, the rate and the three track bar percentages.
            Informe.CargaRTF(BuildReportVAN(CShort(TabControl1.SelectedIndex + 1), dataview4, CStr(Modelo), Mid(Text, 20), Van, Tir, TextBox3.Text, CStr(TrackBar3.Value), CStr(TrackBar2.Value), CStr(TrackBar1.Value)))
            Informe.Text = "Informe - VAN y TIR: " & Mid(Text, 21)
            Informe.ShowDialog()
        End If


    End Sub


    ''' <summary>
    ''' Finds the percent rate at which actualiza_Flujo returns zero by bisection between 0 and
    ''' 1998, stores it in Tir and returns it rounded to three decimals, or sets "ERROR" and returns
    ''' -9999 when neither half of the interval shows a sign change.
    ''' </summary>
    Private Function Calcula_TIR() As Single

        Dim CotaS As Double
        Dim CotaI As Double
        Dim diffx As Double
        Dim i As Short

        ' x holds the successive midpoints; x(0) = 0 serves only as the previous point for the
        ' first step.
        Dim x(111) As Double

        CotaS = 1998
        CotaI = 0

        x(0) = CotaI
        i = 1
        Do

            ' Each midpoint lies 1998/2^i from the previous one (999, 499.5, …), so the 0.001 test
            ' stops the loop at i = 21, well before the 110 limit.
            x(i) = (CotaI + CotaS) / 2
            If actualiza_Flujo(x(i)) = 0 Then
                Exit Do
            End If
            diffx = x(i) - x(i - 1)
            If (Math.Abs(diffx) < 0.001) Then
                Exit Do
            End If
            ' A sign change between the midpoint and the upper bound raises the lower bound, and
            ' one between the lower bound and the midpoint lowers the upper bound; each test
            ' recomputes actualiza_Flujo over all rows.
            If actualiza_Flujo(x(i)) * actualiza_Flujo(CotaS) < 0 Then
                CotaI = x(i)
            ElseIf actualiza_Flujo(CotaI) * actualiza_Flujo(x(i)) < 0 Then
                CotaS = x(i)
            Else
                ' No sign change on either side means no root in the range, as happens for example
                ' when every flow is an expense.
                Tir = "ERROR"
                Calcula_TIR = -9999
                Exit Function
            End If
            i = i + 1
        Loop While i <= 110

        Tir = Math.Round(x(i), 3).ToString
        Calcula_TIR = Math.Round(x(i), 3)

    End Function

    ''' <summary>
    ''' Discounts every gastos_ingresos row of this id at Interes percent, writes each present value
    ''' into its Flujo column, stores the rounded total in Van and returns the unrounded total.
    ''' </summary>
    Private Function actualiza_Flujo(ByVal Interes As Double) As Double

        Dim Duracion As Short
        Dim Edad As Short
        Dim signo As Short
        Dim Cantidad As Single
        Dim ciclico, Gasto As Boolean
        Dim VF As Double
        Dim Ingresos As Double = 0
        Dim Anu1, Anu2 As Double

        ' A rate of zero would divide by zero in the annuity formula, so it is nudged to a tiny
        ' positive rate.
        If Interes = 0 Then
            Interes = 0.000001
        End If

        Interes = Interes / 100
        dataview4.Table = Ds.Tables("gastos_ingresos")
        dataview4.RowFilter = "Id_rodal = " & id.ToString
        dataview4.Sort = "Edad Asc"
        Dim drv As DataRowView

        For Each drv In dataview4
            signo = 1
            Edad = drv("Edad")
            Duracion = drv("Periodo")
            ' Duracion becomes the last year paid, so Edad 3 with Periodo 5 covers years 3 to 7.
            Duracion = Edad + Duracion - 1
            ciclico = drv("Ciclico")
            Cantidad = drv("Cantidad2")
            Gasto = drv("Gasto")
            ' Expenses count as negative flows and incomes as positive.
            If Gasto Then
                signo = -1
            End If
            VF = 0
            If ciclico Then
                ' A cyclic row is valued as a(Duracion) - a(Edad - 1), which sums the discount
                ' factors of years Edad to Duracion; at 10% with Edad 3 and Duracion 4, 3.1699 -
                ' 1.7355 = 1.4343 = 1/1.1^3 + 1/1.1^4.
                Anu1 = ((1 + Interes) ^ Duracion - 1) / (Interes * (1 + Interes) ^ Duracion)
                Anu2 = ((1 + Interes) ^ (Edad - 1) - 1) / (Interes * (1 + Interes) ^ (Edad - 1))
                VF = Cantidad * signo * (Anu1 - Anu2)
            Else
                ' A one-off row is discounted once, at its age.
                VF = signo * Cantidad / ((1 + Interes) ^ Edad)


            End If
            Ingresos = Ingresos + VF
            ' Writes into the DataSet row, so Flujo always holds the value from the most recent
            ' call.
            drv("Flujo") = VF

        Next

        Van = Math.Round(Ingresos, 0).ToString
        actualiza_Flujo = Ingresos

    End Function

    ''' <summary>
    ''' Copies each row visible in dataview5 into gastos_ingresos as a one-off income with Relativo
    ''' True, so it appears in dataview3 and is counted by actualiza_Flujo; Cantidad2 is copied as
    ''' is, so it must already be adjusted.
    ''' </summary>
    Private Sub inserta_gastos_madereros()
        Dim drv As DataRowView

        For Each drv In dataview5


            Dim newRow As DataRow = Ds.Tables("gastos_ingresos").NewRow

            newRow("Id_rodal") = drv("Id_rodal")
            newRow("Concepto") = drv("Concepto")
            newRow("Edad") = drv("Edad")
            newRow("Cantidad") = drv("Cantidad")
            newRow("Cantidad2") = drv("Cantidad2")
            newRow("Ciclico") = "False"
            newRow("Periodo") = "1"
            newRow("Gasto") = "False"
            newRow("Relativo") = "True"

            Ds.Tables("gastos_ingresos").Rows.Add(newRow)

        Next
    End Sub

    ''' <summary>
    ''' Expands each cyclic row of Dv into one-off rows at Edad, Edad + Periodo, … while the age
    ''' stays within CF; Periodo must be positive for the age to advance, and Gasto is stored as
    ''' given.
    ''' </summary>
    Private Sub Calcula_Ciclicos(ByVal Dv As DataView, ByVal Gasto As String)
        Dim Edad As Short
        Dim Duracion As Short
        Dim Ciclico As Boolean
        Dim drv As DataRowView
        For Each drv In Dv
            Edad = drv("Edad")
            Duracion = drv("Periodo")
            Ciclico = drv("Ciclico")

            If Ciclico Then

                While Edad <= CF
                    Dim newRow As DataRow = Ds.Tables("gastos_ingresos").NewRow

                    newRow("Id_rodal") = drv("Id_rodal")
                    newRow("Concepto") = drv("Concepto")
                    newRow("Edad") = Edad
                    newRow("Cantidad") = drv("Cantidad")
                    newRow("Ciclico") = "False"
                    newRow("Periodo") = "0"
                    newRow("Gasto") = Gasto
                    newRow("Relativo") = "True"

                    Ds.Tables("gastos_ingresos").Rows.Add(newRow)

                    Edad = Edad + Duracion
                End While
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets Cantidad2 = Cantidad × (1 + percent/100) for each group from its own track bar:
    ''' TrackBar3 for expenses in dataview1, TrackBar2 for timber incomes in dataview5 and TrackBar1
    ''' for other incomes in dataview2; for example, 1000 at -20 gives 800.
    ''' </summary>
    Public Sub CalculaCantidad2()

        Dim Cantidad As Single

        For Each drv As DataRowView In dataview1
            Cantidad = drv("Cantidad")
            drv("Cantidad2") = Cantidad + (Cantidad * TrackBar3.Value / 100)
        Next

        For Each drv As DataRowView In dataview5
            Cantidad = drv("Cantidad")
            drv("Cantidad2") = Cantidad + (Cantidad * TrackBar2.Value / 100)
        Next


        For Each drv As DataRowView In dataview2
            Cantidad = drv("Cantidad")
            drv("Cantidad2") = Cantidad + (Cantidad * TrackBar1.Value / 100)
        Next


    End Sub


    Public Sub FijaModelo(ByVal tmodelo As Short)
        Modelo = tmodelo
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            GroupBox1.Visible = True
            Label2.Text = "Año inicial"
            ' A cyclic row should not start at year 0, so the start year moves to 1 when it is
            ' still at index 0.
            If ComboBox4.SelectedIndex = 0 Then
                ComboBox4.SelectedIndex = 1
            End If
        Else
            GroupBox1.Visible = False
            Label2.Text = "Año"
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked Then
            GroupBox2.Visible = True
            Label7.Text = "Año inicial"
            If ComboBox3.SelectedIndex = 0 Then
                ComboBox3.SelectedIndex = 1
            End If

        Else
            GroupBox2.Visible = False
            Label7.Text = "Año"
        End If

    End Sub

    ''' <summary>
    ''' Gathers every Evolucion row of this id with Ne greater than zero, opens frmCP for all of
    ''' them with CheckBox1's state, and rebuilds the timber incomes after the dialog closes.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)



        Try
            Dim Idev As Integer
            Dim Edad As Integer
            Dim Nuevo_frmCP As New frmCP

            Nuevo_frmCP.dataDs(Ds)
            Nuevo_frmCP.FijaModelo(Modelo)

            Dim arlId As New ArrayList
            Dim arlEdad As New ArrayList
            Dim dw As New DataView
            dw.Table = Ds.Tables("Evolucion")
            dw.RowFilter = "Id_rodal = " & id.ToString
            Dim row As DataRowView
            For Each row In dw

                If row("Ne") > 0 Then

                    Idev = row("Id_Evolucion")
                    Edad = row("Edad")
                    arlId.Add(Idev)
                    arlEdad.Add(Edad)

                End If
            Next

            If arlId.Count > 0 Then
                Nuevo_frmCP.Coge_Id(arlId, arlEdad, Mid(Text, 20), 0, CheckBox1.Checked)
                Nuevo_frmCP.Text = "CLASIFICACIÓN DE PRODUCTOS"
                Nuevo_frmCP.formPadre = ParentForm
                Nuevo_frmCP.ShowDialog()

                ' The dialog works on the same Ds, so the timber incomes are recomputed from
                ' whatever Desagregacion prices it left.
                Cargar_ingresos_madereros()

            End If
        Catch msgerror As Exception
            Cursor = Cursors.Default
            MessageBox.Show(msgerror.Message, "Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Saves Data on close, so rate and concept edits persist even when no calculation was run.
    ''' </summary>
    Private Sub frmVAN_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not System.IO.Directory.Exists(AppPath(False)) Then
            System.IO.Directory.CreateDirectory(AppPath(False))
        End If

        Data.WriteXml(AppPath(True) & "Data1.xml")

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll

        ' Positive values get an explicit plus sign; negative values carry their own minus, and
        ' zero shows as 0%.
        Dim signo As String = ""
        If Me.TrackBar1.Value > 0 Then
            signo = "+"
        End If

        Me.Label12.Text = "Otros ingresos (" & signo & Me.TrackBar1.Value.ToString & "%)"

    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll

        Dim signo As String = ""
        If Me.TrackBar2.Value > 0 Then
            signo = "+"
        End If

        Me.Label13.Text = "Ingresos madereros (" & signo & Me.TrackBar2.Value.ToString & "%)"

    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll

        Dim signo As String = ""
        If Me.TrackBar3.Value > 0 Then
            signo = "+"
        End If

        Me.Label14.Text = "Gastos (" & signo & Me.TrackBar3.Value.ToString & "%)"

    End Sub

    ''' <summary>
    ''' Handles every link made by Cargar_link_CF: it reads the Evolucion row from the sender's Tag
    ''' and opens frmCP for that single cut.
    ''' </summary>
    Private Sub LinkCorta_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            Dim sLnk As System.Windows.Forms.Control = CType(sender, System.Windows.Forms.Control)


            Dim row As DataRowView = sLnk.Tag
            Dim Idev As Integer = row("Id_Evolucion")
            Dim Edad As Integer = row("Edad")


            Dim Nuevo_frmCP As New frmCP

            Nuevo_frmCP.dataDs(Ds)
            Nuevo_frmCP.FijaModelo(Modelo)

            Dim arlId As New ArrayList
            Dim arlEdad As New ArrayList

            arlId.Add(Idev)
            arlEdad.Add(Edad)

            If arlId.Count > 0 Then
                Nuevo_frmCP.Coge_Id(arlId, arlEdad, Mid(Text, 20), 0, False)
                Nuevo_frmCP.Text = "CLASIFICACIÓN DE PRODUCTOS (t= " & Edad & " años)"
                Nuevo_frmCP.formPadre = ParentForm
                Nuevo_frmCP.ShowDialog()

                Cargar_ingresos_madereros()

            End If
        Catch msgerror As Exception
            Cursor = Cursors.Default
            MessageBox.Show(msgerror.Message, "Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Button7_Click, except that it always passes False instead of CheckBox1's state.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim Idev As Integer
            Dim Edad As Integer
            Dim Nuevo_frmCP As New frmCP

            Nuevo_frmCP.dataDs(Ds)
            Nuevo_frmCP.FijaModelo(Modelo)

            Dim arlId As New ArrayList
            Dim arlEdad As New ArrayList
            Dim dw As New DataView
            dw.Table = Ds.Tables("Evolucion")
            dw.RowFilter = "Id_rodal = " & id.ToString
            Dim row As DataRowView
            For Each row In dw

                If row("Ne") > 0 Then

                    Idev = row("Id_Evolucion")
                    Edad = row("Edad")

                    arlId.Add(Idev)
                    arlEdad.Add(Edad)

                End If
            Next

            If arlId.Count > 0 Then
                Nuevo_frmCP.Coge_Id(arlId, arlEdad, Mid(Text, 20), 0, False)
                Nuevo_frmCP.Text = "CLASIFICACIÓN DE PRODUCTOS"
                Nuevo_frmCP.formPadre = ParentForm
                Nuevo_frmCP.ShowDialog()

                Cargar_ingresos_madereros()

            End If
        Catch msgerror As Exception
            Cursor = Cursors.Default
            MessageBox.Show(msgerror.Message, "Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
