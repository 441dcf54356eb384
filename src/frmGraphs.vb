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

            ' Cc is drawn in green, Cm in blue and any other variable, N included, in red.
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
        Dim textoVersion As New ZedGraph.TextObj("GesMO© 2.1", pos - 0.01, 0.15F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        textoVersion.Location.AlignH = ZedGraph.AlignH.Left
        textoVersion.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        textoVersion.FontSpec.Border.IsVisible = False
        textoVersion.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        textoVersion.FontSpec.StringAlignment = StringAlignment.Center
        textoVersion.FontSpec.Size = 18
        pane.GraphObjList.Add(textoVersion)

        ' Add protected text
        Dim textoCopyright As New ZedGraph.TextObj("©2008 Northfield Forest Institute", pos, 0.17F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        textoCopyright.Location.AlignH = ZedGraph.AlignH.Left
        textoCopyright.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        textoCopyright.FontSpec.Border.IsVisible = False
        textoCopyright.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        textoCopyright.FontSpec.StringAlignment = StringAlignment.Center
        textoCopyright.FontSpec.Size = 5

        pane.GraphObjList.Add(textoCopyright)

        Dim textoFecha As New ZedGraph.TextObj("Fecha: " & Common.MonthShort(), pos, 0.2F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        textoFecha.Location.AlignH = ZedGraph.AlignH.Left
        textoFecha.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        textoFecha.FontSpec.Border.IsVisible = False
        textoFecha.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        textoFecha.FontSpec.StringAlignment = StringAlignment.Center
        textoFecha.FontSpec.Size = 7

        pane.GraphObjList.Add(textoFecha)

        Dim textoModelo As New ZedGraph.TextObj("Modelo: " & StrModelo(modelo), pos, 0.22F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        textoModelo.Location.AlignH = ZedGraph.AlignH.Left
        textoModelo.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        textoModelo.FontSpec.Border.IsVisible = False
        textoModelo.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        textoModelo.FontSpec.StringAlignment = StringAlignment.Center
        textoModelo.FontSpec.Size = 7
        pane.GraphObjList.Add(textoModelo)

        ' Mid from character 9 drops the "Gráfica:" prefix but keeps the space. For example,
        ' "Gráfica: R1" gives " R1".
        Dim textoRodal As New ZedGraph.TextObj("Rodal: " & Mid(Me.Text, 9), pos, 0.24F, ZedGraph.CoordType.ChartFraction)

        ' AlignH as H coordinate in frame rect, AlignV as V coordinate in tic rect
        textoRodal.Location.AlignH = ZedGraph.AlignH.Left
        textoRodal.Location.AlignV = ZedGraph.AlignV.Bottom

        ' Set the frame and background color
        textoRodal.FontSpec.Border.IsVisible = False
        textoRodal.FontSpec.Fill = New ZedGraph.Fill(Color.White, Color.White, 45.0F)
        textoRodal.FontSpec.StringAlignment = StringAlignment.Center
        textoRodal.FontSpec.Size = 7
        pane.GraphObjList.Add(textoRodal)

        ' AxisChange recomputes the axis ranges from the new curves, and Invalidate then repaints
        ' the control.
        Me.ZedGraphControl1.AxisChange()

        Me.ZedGraphControl1.Invalidate()
    End Sub


    Private Sub frmGraphs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
