' Classifies the stem rows of a DataSet into three product sections and prices them. A host form
' supplies the DataSet through dataDs and the model number through FijaModelo before the form
' loads, because frmCP_Load filters the destination settings by modelo and Perfil picks its
' coefficients from it. For each Id_Evolucion, Coge_Id filters the Desagregacion rows, then
' Rellena_Cubicaciones uses the stem profile Perfil and its root finder Hl to cut each stem into
' stacked sections, integrate their volumes and write volumes, log counts and prices back into
' those rows. Reports are built from the filtered view, and on close the destination settings in
' Data1.xml can be saved.
Option Explicit On 
Imports System.IO
Public Class frmCP
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays an empty DataSet until dataDs runs, so Coge_Id must come after dataDs or
    ''' Tables("Desagregacion") is Nothing.
    ''' </summary>
    Dim ds As New DataSet
    Dim dvDesagregacion As New DataView
    Dim dvDestinos As New DataView
    Public formPadre As Form
    Dim NumeroE As Single = 2.7182817#
    ''' <summary>
    ''' Id and ListaEdades are indexed together, so entry i of one belongs with entry i of the
    ''' other.
    ''' </summary>
    Dim Id As ArrayList
    Dim ListaEdades As ArrayList
    Dim Rodal As String
    ''' <summary>
    ''' Chooses both the coefficient set in Perfil and the Destinos rows shown; it must be set
    ''' before the form loads.
    ''' </summary>
    Dim modelo As Short

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Holds the destination settings read from Data1.xml; it is separate from ds and is the only
    ''' DataSet written back on close.
    ''' </summary>
    Dim Data As New DataSet
    Dim dvCubica As New DataView
    
    ''' <summary>
    ''' Points all three views at the Desagregacion rows of Id(i); the click handlers call it once
    ''' per index with the same lists, so after a loop the views are left on the last Id.
    ''' </summary>
    Public Sub Coge_Id(ByRef Ids As ArrayList, ByRef Edades As ArrayList, ByVal Rodal As String, ByVal i As Integer, ByVal Informe As Boolean)
        ' Esta funcion recibe el identificador de donde proviene la participacion seleccionada
        CheckBox1.Visible = Informe
        CheckBox1.Checked = Informe
        Me.Rodal = Rodal
        ListaEdades = Edades

        dvDesagregacion.Table = ds.Tables("Desagregacion")
        

        Id = Ids

        dvDesagregacion.RowFilter = "Id_Evolucion = " & Id(i)
        DataView1.Table = ds.Tables("Desagregacion")
        DataView1.RowFilter = "Id_Evolucion = " & Id(i)
        dvDesagregacion.AllowDelete = False
        dvDesagregacion.AllowNew = False
        ' dvCubica becomes the table's DefaultView, so its filter and sort also affect anything
        ' else bound to that default view; CD DESC makes the rows run from largest diameter down.
        dvCubica = ds.Tables("Desagregacion").DefaultView
        dvCubica.RowFilter = "Id_Evolucion = " & Id(i)
        dvCubica.Sort = "CD DESC"
        

    End Sub
    ''' <summary>
    ''' Keeps a reference to the caller's DataSet, so the values Rellena_Cubicaciones writes land in
    ''' the caller's tables.
    ''' </summary>
    Public Sub dataDs(ByRef DsTemporal As DataSet)
        ds = DsTemporal
    End Sub
    Public Sub FijaModelo(ByVal tmodelo As Short)
        modelo = tmodelo
    End Sub


    Private Sub frmCP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Data.ReadXmlSchema(Common.AppPath(False) & "Dataset1.xsd")
        If File.Exists(Common.AppPath(False) & "Data1.xml") Then
            Data.ReadXml(Common.AppPath(False) & "Data1.xml")
        End If
        ' The grid shows every Destinos row, while the text boxes follow the current row of
        ' dvDestinos, which holds only the rows for this modelo.
        DataGrid1.DataSource = Data.Tables("Destinos")
        dvDestinos.Table = Data.Tables("Destinos")
        dvDestinos.RowFilter = "Modelo=" & modelo
        txtDesenrrolloNombre.DataBindings.Add(New Binding("Text", dvDestinos, "Dnombre"))
        txtSierraNombre.DataBindings.Add(New Binding("Text", dvDestinos, "Snombre"))
        txtTrituracionNombre.DataBindings.Add(New Binding("Text", dvDestinos, "Tnombre"))
        txtDesenrrolloDM.DataBindings.Add(New Binding("Text", dvDestinos, "Ddm"))
        txtSierraDM.DataBindings.Add(New Binding("Text", dvDestinos, "Sdm"))
        txtTrituracionDM.DataBindings.Add(New Binding("Text", dvDestinos, "Tdm"))
        txtDesenrrolloLT.DataBindings.Add(New Binding("Text", dvDestinos, "Dlt"))
        txtSierraLT.DataBindings.Add(New Binding("Text", dvDestinos, "Slt"))
        txtTrituracionLT.DataBindings.Add(New Binding("Text", dvDestinos, "Tlt"))
        txtDesenrrolloPrecio.DataBindings.Add(New Binding("Text", dvDestinos, "Dprecio"))
        txtSierraPrecio.DataBindings.Add(New Binding("Text", dvDestinos, "Sprecio"))
        txtTrituracionPrecio.DataBindings.Add(New Binding("Text", dvDestinos, "Tprecio"))

    End Sub
    ''' <summary>
    ''' Returns the stem diameter at height hi of a tree with diameter d and height h, minus di;
    ''' with di = 0 it is the diameter itself, and with di &gt; 0 it is zero where the stem narrows
    ''' to di.
    ''' </summary>
    Private Function Perfil(ByVal d As Single, ByVal h As Single, ByVal di As Single, ByVal hi As Single) As Single
        Dim a, b, c, e, f As Single
        Dim mp As Single = 0.1
        Dim g, i, j, dx, dl, k As Single
        Dim Rx As Single
        Dim Lc, Lsi, bp As Single
        Dim pi As Object
        Dim s, t As Single
        Dim ib, ibi, ipi As Single
        ' Relative height: 0 at the base, 1 at the tip.
        Rx = hi / h
        ' Equals π/40000, the same constant as Ax in Rellena_Cubicaciones.
        pi = 0.00007853981633974483
        ' Models 2 and 3 share one coefficient set; any other modelo leaves every coefficient at
        ' zero.
        Select Case modelo
            Case 0
                a = 0.00004851
                b = 1.883
                c = 1.004
                g = 0.000008702
                i = 0.00003302
                j = 0.00002899
                s = 0.06526
                t = 0.656
            Case 1
                a = 0.00006421
                b = 1.817
                c = 1.001
                g = 0.00001357
                i = 0.00003059
                j = 0.000027
                s = 0.08199
                t = 0.6237
            Case 2, 3
                a = 0.00003974
                b = 1.876
                c = 1.079
                g = 0.00001003
                i = 0.00003695
                j = 0.0000291
                s = 0.1013
                t = 0.7233
            Case 4
                a = 0.00005951
                b = 1.925
                c = 0.8637
                g = 0.00005266
                i = 0.00002838
                j = 0.00002428
                s = 0.04425
                t = 0.9984
            Case 5
                a = 0.00004618
                b = 1.771
                c = 1.165
                g = 0.000005159
                i = 0.00003157
                j = 0.00002553
                s = 0.04025
                t = 0.5184
        End Select
        Lc = h * s
        Lsi = h * t
        ' s and t split the stem into three segments by relative height; dx is 1 in the middle
        ' segment and dl is 1 in the upper one, and both are 0 below s.
        dx = IIf(s <= Rx And Rx <= t, 1, 0)
        dl = IIf(t <= Rx And Rx <= 1, 1, 0)

        ib = (1 - mp / h) ^ (pi / g)
        ibi = (1 - s) ^ (pi / g)
        ipi = (1 - t) ^ (pi / i)
        ' Picks the exponent coefficient of the segment: g below s, i between s and t, j above t.
        k = g ^ (1 - (dx + dl)) * i ^ dx * j ^ dl
        e = (1 - s) ^ ((i - g) * pi / (g * i))
        f = (1 - t) ^ ((j - i) * pi / (i * j))
        ' bp scales the profile from d and h and from the three segment coefficients; it is the
        ' same for every hi.
        bp = Math.Sqrt((a * d ^ b * h ^ (c - pi / g)) / (g * (ib - ibi) + i * (ibi - e * ipi) + j * e * ipi))
        Return bp * Math.Sqrt(h ^ ((pi - g) / g) * (1 - Rx) ^ ((pi - k) / k) * e ^ (dx + dl) * f ^ dl) - di
    End Function
    ''' <summary>
    ''' Bisection on Perfil between height 0 and h, giving the height where the stem diameter falls
    ''' to di; it needs Perfil to be positive at the base and negative at the top.
    ''' </summary>
    Public Function Hl(ByVal d As Single, ByVal h As Single, ByVal di As Single) As Single

        ' d diametro con corteza
        'h longitud total de la troza
        'di diametro mínimo del producto
        Dim Error_, a, b As Single
        Dim medio As Short
        Dim pto(0 To 101) As Single


        a = h ' a extremo superior 
        b = 0 ' b extremo inferior

        ' pto(0) = 0 gives the first step an earlier point, so the first error is h/2.
        pto(0) = b

        medio = 1
        While medio <= 100

            pto(medio) = (b + a) / 2

            If Perfil(d, h, di, pto(medio)) = 0 Then
                Exit While
            End If

            ' Each midpoint moves by half the previous interval, so the error is h/2^n; with h =
            ' 20 it drops below 0.001 at n = 15, because 20/32768 ≈ 0.0006.
            Error_ = pto(medio) - pto(medio - 1)

            If Math.Abs(Error_) < 0.001 Then
                Exit While
            Else
                ' A sign change between the midpoint and a puts the root in the upper half, so the
                ' lower bound moves up; otherwise the upper bound moves down. If neither test
                ' holds, the bounds stay put, the next midpoint repeats, and the error of zero
                ' ends the loop.
                If Perfil(d, h, di, pto(medio)) * Perfil(d, h, di, a) < 0 Then
                    b = pto(medio)

                ElseIf Perfil(d, h, di, b) * Perfil(d, h, di, pto(medio)) < 0 Then

                    a = pto(medio)

                End If
            End If
            medio += 1


        End While


        ' After an early exit, medio still indexes the last midpoint; if all 100 steps run, medio
        ' is 101 and pto(101) was never set, so 0 is returned.
        Return pto(medio)

    End Function


    ''' <summary>
    ''' For each row of dvCubica, cuts the stem into three stacked sections: desenrollo from height
    ''' 0.1, sierra above it and trituracion above that. It integrates each section's volume and
    ''' writes volumes, log counts and prices into the row.
    ''' </summary>
    Public Sub Rellena_Cubicaciones()
        Dim parte As Integer = 1 ' Variable para localizar los fallos
        ' paso·Ax·D² is the volume of a slice paso thick whose diameter D is scaled by 1/100.
        Const Ax As Double = 0.00007853981633974483

        Try
            Dim DeCC, SiCC, TrCC, Altura As Single
            Dim dced, dcsi, dctr As Single
            Dim Diametro, DiametroBase As Single
            Dim trozasde, trozassi As Short
            Dim trozastr As Integer
            Dim alturaTr As Single
            Dim alturaDe, alturaSi As Single

            DeCC = 0
            SiCC = 0
            TrCC = 0
            Dim paso As Single
            paso = 0.01
            ' "0,1" is read by CSng in the current culture, so it is 0.1 only where the comma is
            ' the decimal separator.
            If CSng(txtTrituracionDM.Text) = 0 Then txtTrituracionDM.Text = "0,1"
            parte = 2

            For Each row As DataRowView In dvCubica
                Diametro = row("CD")
                Altura = row("h")

                ' The diameter at height 0.1, where every section starts; a product whose minimum
                ' diameter exceeds it gets no length.
                DiametroBase = Perfil(Diametro, Altura, 0, 0.1)

                If CSng(txtTrituracionDM.Text) > DiametroBase Then
                    dctr = 0.1
                Else
                    dctr = Hl(Diametro, Altura, IIf(IsNumeric(txtTrituracionDM.Text), CSng(txtTrituracionDM.Text), 0))
                End If

                If CSng(txtSierraDM.Text) > DiametroBase Then
                    dcsi = 0.1
                Else
                    dcsi = Hl(Diametro, Altura, IIf(IsNumeric(txtSierraDM.Text), CSng(txtSierraDM.Text), 0))
                End If

                If CSng(txtDesenrrolloDM.Text) > DiametroBase Then
                    dced = 0.1
                Else
                    dced = Hl(Diametro, Altura, IIf(IsNumeric(txtDesenrrolloDM.Text), CSng(txtDesenrrolloDM.Text), 0))
                End If


                ' Each section is cut down to whole logs of LT/100 metres. For example, dced =
                ' 7.37 with LT = 250 gives Int(727/250) = 2 logs, so dced becomes 2·2.5 + 0.1 =
                ' 5.1, and sierra then counts its logs from 5.1 upward.
                trozasde = Int((dced - 0.1) * 100 / CDbl(txtDesenrrolloLT.Text))
                dced = trozasde * (CDbl(txtDesenrrolloLT.Text) / 100) + 0.1

                trozassi = Int((dcsi - dced) * 100 / CDbl(txtSierraLT.Text))
                dcsi = trozassi * (CDbl(txtSierraLT.Text) / 100) + dced

                trozastr = Int((dctr - dcsi) * 100 / CDbl(txtTrituracionLT.Text))
                dctr = trozastr * (CDbl(txtTrituracionLT.Text) / 100) + dcsi

                dcsi = Math.Round(dcsi, 2)
                dced = Math.Round(dced, 2)
                dctr = Math.Round(dctr, 2)

                ' A zero height is raised to 0.1, the base where the sections start.
                If dced = 0 Then dced = 0.1
                If dcsi = 0 Then dcsi = 0.1
                If dctr = 0 Then dctr = 0.1


                Altura = Math.Round(Altura, 2)

                ' Midpoint integration in 0.01 steps: each slice uses the diameter at its centre,
                ' and the loop stops when less than one step remains or the section has no logs.
                For alturaDe = 0.1 To dced Step paso
                    If trozasde = 0 Or dced - alturaDe < paso Then Exit For

                    DeCC = DeCC + paso * Ax * Perfil(Diametro, Altura, 0, alturaDe + paso / 2) ^ 2

                Next
                For alturaSi = dced To dcsi Step paso
                    If trozassi = 0 Or dcsi - alturaSi < paso Then Exit For

                    SiCC = SiCC + paso * Ax * Perfil(Diametro, Altura, 0, alturaSi + paso / 2) ^ 2
                Next
                For alturaTr = dcsi To dctr Step paso
                    If dctr - alturaTr < paso Or trozastr = 0 Then Exit For

                    TrCC = TrCC + paso * Ax * Perfil(Diametro, Altura, 0, alturaTr + paso / 2) ^ 2


                Next


                parte = 3
                row.BeginEdit()
                row("Vtr") = TrCC
                row("Vde") = DeCC
                row("Vsi") = SiCC
                row("Trozassi") = trozassi
                row("trozasde") = trozasde
                row("trozastr") = trozastr
                ' The unit prices come from the price boxes; each price is the section volume
                ' times Ne times that unit price.
                PuD = CSng(txtDesenrrolloPrecio.Text)
                PuS = CSng(txtSierraPrecio.Text)
                PuT = CSng(txtTrituracionPrecio.Text)

                row("precioT") = TrCC * row("Ne") * PuT
                row("precioD") = DeCC * row("Ne") * PuD
                row("precioS") = SiCC * row("Ne") * PuS


                row.EndEdit()
                ' The totals are reset here because they are declared outside the row loop and
                ' would otherwise carry into the next row.
                TrCC = 0
                SiCC = 0
                DeCC = 0
                trozassi = 0
                trozasde = 0
                trozastr = 0

            Next

        Catch ex As Exception

            ' parte tells the stage: 2 while computing, 3 while writing the row. Non-numeric text
            ' in any box throws here.
            MsgBox(ex.Message & " PARTE: " & parte, MsgBoxStyle.Critical, "ERROR")
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub
    ''' <summary>
    ''' Builds a single report from the current dvDesagregacion and the destination boxes without
    ''' recomputing the rows; the report title uses the form caption from its 28th character onward.
    ''' </summary>
    Private Sub cmdClasifica_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Informe As New frmInformes()
            Informe.CargaRTF(BuildDesagrega(modelo, Mid(Text, 28), dvDesagregacion, txtDesenrrolloPrecio.Text, txtSierraPrecio.Text, txtTrituracionPrecio.Text, txtDesenrrolloDM.Text, txtSierraDM.Text, txtTrituracionDM.Text, txtDesenrrolloLT.Text, txtSierraLT.Text, txtTrituracionLT.Text, RadioButton2.Checked, nombreD, nombreS, nombreT))
            Informe.MdiParent = formPadre
            Informe.Text = "Informe" & "- CP: " & Mid(Me.Text, 28)

            Me.Close()
            Informe.Show()
            nombreD = txtDesenrrolloNombre.Text
            DmD = txtDesenrrolloDM.Text
            LtD = txtDesenrrolloLT.Text
            PuD = txtDesenrrolloPrecio.Text
            nombreS = txtSierraNombre.Text
            DmS = txtSierraDM.Text
            LtS = txtSierraLT.Text
            PuS = txtSierraPrecio.Text
            nombreT = txtTrituracionNombre.Text
            DmT = txtTrituracionDM.Text
            LtT = txtTrituracionLT.Text
            PuT = txtTrituracionPrecio.Text

        Catch
            MsgBox("Error en los datos introducidos para hacer la clasificacion", MsgBoxStyle.Critical, "ERROR")
            Me.Cursor = Cursors.Default
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Saves the destination values, recomputes every Id in turn, and, if a report is wanted,
    ''' builds one report from the view left on the last Id.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        Dim temp As Integer

        Try
            nombreD = txtDesenrrolloNombre.Text
            DmD = txtDesenrrolloDM.Text
            LtD = txtDesenrrolloLT.Text
            PuD = txtDesenrrolloPrecio.Text
            nombreS = txtSierraNombre.Text
            DmS = txtSierraDM.Text
            LtS = txtSierraLT.Text
            PuS = txtSierraPrecio.Text
            nombreT = txtTrituracionNombre.Text
            DmT = txtTrituracionDM.Text
            LtT = txtTrituracionLT.Text
            PuT = txtTrituracionPrecio.Text

            Me.Cursor = Cursors.WaitCursor

            Dim i As Integer = 0
            For Each temp In Id

                Coge_Id(Id, ListaEdades, Rodal, i, CheckBox1.Checked)

                Rellena_Cubicaciones()

                i += 1

            Next
            If CheckBox1.Checked Then

                Dim Informe As New frmInformes()
                Informe.CargaRTF(BuildDesagrega(modelo, Mid(Text, 28), dvDesagregacion, txtDesenrrolloPrecio.Text, txtSierraPrecio.Text, txtTrituracionPrecio.Text, txtDesenrrolloDM.Text, txtSierraDM.Text, txtTrituracionDM.Text, txtDesenrrolloLT.Text, txtSierraLT.Text, txtTrituracionLT.Text, RadioButton2.Checked, nombreD, nombreS, nombreT))
                Informe.MdiParent = formPadre
                Informe.Text = "Informe" & " - CP: " & Mid(Me.Text, 28)
                Me.Close()
                Informe.Show()
            End If
            Me.Close()

        Catch

            MsgBox("Error en los datos introducidos para hacer la clasificación", MsgBoxStyle.Critical, "ERROR")
            Me.Cursor = Cursors.Default
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Like LinkLabel7_LinkClicked, but it opens one report per Id, titled with Rodal and that
    ''' entry's age from ListaEdades.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim temp As Integer

        Try
            ' guardamos los datos de destino
            nombreD = txtDesenrrolloNombre.Text
            DmD = txtDesenrrolloDM.Text
            LtD = txtDesenrrolloLT.Text
            PuD = txtDesenrrolloPrecio.Text
            nombreS = txtSierraNombre.Text
            DmS = txtSierraDM.Text
            LtS = txtSierraLT.Text
            PuS = txtSierraPrecio.Text
            nombreT = txtTrituracionNombre.Text
            DmT = txtTrituracionDM.Text
            LtT = txtTrituracionLT.Text
            PuT = txtTrituracionPrecio.Text

            Me.Cursor = Cursors.WaitCursor

            Dim i As Integer = 0
            ' Id and ListaEdades are read in parallel by index i. Each entry is classified and, if
            ' asked, gets its own report.
            For Each temp In Id

                Coge_Id(Id, ListaEdades, Rodal, i, CheckBox1.Checked)

                Rellena_Cubicaciones()
                If CheckBox1.Checked Then
                    Dim Informe As New frmInformes()
                    Informe.CargaRTF(BuildDesagrega(modelo, Rodal & " (t = " & ListaEdades(i) & ")", dvDesagregacion, txtDesenrrolloPrecio.Text, txtSierraPrecio.Text, txtTrituracionPrecio.Text, txtDesenrrolloDM.Text, txtSierraDM.Text, txtTrituracionDM.Text, txtDesenrrolloLT.Text, txtSierraLT.Text, txtTrituracionLT.Text, RadioButton2.Checked, nombreD, nombreS, nombreT))
                    Informe.MdiParent = formPadre
                    Informe.Text = "Informe - CP: " & Rodal & " (t = " & ListaEdades(i) & ")"
                    Informe.Show()
                End If

                i += 1

            Next
            Me.Close()

        Catch

            MsgBox("Error en los datos introducidos para hacer la clasificación", MsgBoxStyle.Critical, "ERROR")
            Me.Cursor = Cursors.Default
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub CollapsiblePanel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CollapsiblePanel3.Paint

    End Sub

    ''' <summary>
    ''' Saves the destination settings to Data1.xml only when CheckBox2 is checked.
    ''' </summary>
    Private Sub frmCP_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        If Me.CheckBox2.Checked Then
            If Not Directory.Exists(Common.AppPath(False)) Then
                Directory.CreateDirectory(Common.AppPath(False))
            End If
            ' Moving focus off the bound text boxes lets an edit still in progress be pushed into
            ' the Destinos row before it is written.
            Me.Button1.Focus()
            ' Data1.xml is written into the application folder, which is created above if it is
            ' missing.
            Data.AcceptChanges()
            Data.WriteXml(Common.AppPath(False) & "Data1.xml")
        End If

    End Sub
End Class
