Friend Class frmGraphs

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Histograma As Boolean = False
    Private modelo As Int16



    Public Sub FijaModelo(ByVal tmodelo As Int16)
        modelo = tmodelo
    End Sub

    ''' <summary>
    ''' Each checked variable becomes one curve, with one point per row in view order and age on the
    ''' X axis.
    ''' </summary>
    Public Sub CargaNuevoDatos(ByVal dv As DataView, ByVal MatrizVariables As System.Windows.Forms.CheckedListBox.CheckedItemCollection)

        Dim pane As ZedGraph.GraphPane = Me.ZedGraphControl1.GraphPane

        Dim contvar As Int16 = 0
        Dim Referencia As Boolean = False
        Dim numCurvas As Int16 = 0
        ' Text positions are fractions of the chart area, so the label block stays in place
        ' whatever the data range.
        Dim pos As Single = 0.13F
        For Each variable As Object In MatrizVariables

            Dim nombre As String = variable.ToString

            Dim ListaPuntos As New ZedGraph.PointPairList
            Dim indice As Int16 = 0

            For Each r As DataRowView In dv
                indice = indice + 1
                If nombre = "Cc" Then

                    ' For Cc the first row is skipped.
                    If indice > 1 Then
                        ListaPuntos.Add(r("Edad"), r(nombre))

                    End If
                ElseIf nombre = "N" Then
                    ' When there was extraction at this age, a second point with the same age is
                    ' added. The curve then drops vertically at a cut.
                    ListaPuntos.Add(r("Edad"), r(nombre))

                    If r("Ne") > 0 Then
                        ListaPuntos.Add(r("Edad"), r("Ndc"))

                    End If
                ElseIf nombre = "G" Then

                    ListaPuntos.Add(r("Edad"), r(nombre))
                    If r("Ge") > 0 Then
                        ListaPuntos.Add(r("Edad"), r("Gdc"))

                    End If
                ElseIf nombre = "V" Then

                    ListaPuntos.Add(r("Edad"), r(nombre))
                    If r("Ve") > 0 Then
                        ListaPuntos.Add(r("Edad"), r("Vdc"))

                    End If
                Else
                    ListaPuntos.Add(r("Edad"), r(nombre))

                End If
            Next
            pane.XAxis.Title = New ZedGraph.AxisLabel("Edad (años)", "SansSerif", 10, Color.Black, False, False, False)
            pane.YAxis.Title.IsVisible = False
            pane.Title.IsVisible = False

            Dim myCurve As ZedGraph.LineItem

            ' Any variable other than Cc, Cm or N is drawn in red.
            If nombre = "Cc" Then
                myCurve = pane.AddCurve(nombre, ListaPuntos, Color.Green, ZedGraph.SymbolType.Default)
            ElseIf nombre = "Cm" Then
                myCurve = pane.AddCurve(nombre, ListaPuntos, Color.Blue, ZedGraph.SymbolType.Default)

            ElseIf nombre = "N" Then
                myCurve = pane.AddCurve(nombre, ListaPuntos, Color.Red, ZedGraph.SymbolType.Default)
                ' An N curve moves the label block from 0.13 to 0.73 across the chart.
                pos = 0.73F
            Else : myCurve = pane.AddCurve(nombre, ListaPuntos, Color.Red, ZedGraph.SymbolType.Default)
            End If
        Next

        ' The labels sit one above another at Y from 0.15 to 0.24. This first one is shifted 0.01
        ' to the left.
        Dim text0 As New ZedGraph.TextObj("GesMO© 2.1", pos - 0.01, 0.15F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        text0.Location.AlignH = ZedGraph.AlignH.Left
        text0.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        text0.FontSpec.Border.IsVisible = False
        text0.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        text0.FontSpec.StringAlignment = StringAlignment.Center
        text0.FontSpec.Size = 18
        pane.GraphObjList.Add(text0)

        ' Add protected text
        Dim text1 As New ZedGraph.TextObj("©2008 Northfield Forest Institute", pos, 0.17F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        text1.Location.AlignH = ZedGraph.AlignH.Left
        text1.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        text1.FontSpec.Border.IsVisible = False
        text1.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        text1.FontSpec.StringAlignment = StringAlignment.Center
        text1.FontSpec.Size = 5

        pane.GraphObjList.Add(text1)

        Dim t As New ZedGraph.TextObj("Fecha: " & Common.MonthShort(), pos, 0.2F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        t.Location.AlignH = ZedGraph.AlignH.Left
        t.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        t.FontSpec.Border.IsVisible = False
        t.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        t.FontSpec.StringAlignment = StringAlignment.Center
        t.FontSpec.Size = 7

        pane.GraphObjList.Add(t)

        Dim ot As New ZedGraph.TextObj("Modelo: " & StrModelo(modelo), pos, 0.22F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        ot.Location.AlignH = ZedGraph.AlignH.Left
        ot.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        ot.FontSpec.Border.IsVisible = False
        ot.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        ot.FontSpec.StringAlignment = StringAlignment.Center
        ot.FontSpec.Size = 7
        pane.GraphObjList.Add(ot)

        ' Mid from character 9 drops the "Gráfica:" prefix but keeps the space. For example,
        ' "Gráfica: R1" gives " R1".
        Dim ct As New ZedGraph.TextObj("Rodal: " & Mid(Me.Text, 9), pos, 0.24F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        ct.Location.AlignH = ZedGraph.AlignH.Left
        ct.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        ct.FontSpec.Border.IsVisible = False
        ct.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        ct.FontSpec.StringAlignment = StringAlignment.Center
        ct.FontSpec.Size = 7
        pane.GraphObjList.Add(ct)

        ' AxisChange recomputes the axis ranges from the new curves, and Invalidate then repaints
        ' the control.
        Me.ZedGraphControl1.AxisChange()

        Me.ZedGraphControl1.Invalidate()
    End Sub


    Private Sub frmGraphs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
