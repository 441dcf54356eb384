' Stand-in for the Salamander.Windows.Forms control library, which no registry serves: a panel
' with a painted title bar that a click collapses to that bar and expands again, and the bar that
' stacks such panels from the top.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Salamander.Windows.Forms

    Public Enum PanelState
        Expanded
        Collapsed
    End Enum

    Public Class CollapsiblePanel
        Inherits Panel

        Private Const AlturaTitulo As Integer = 24
        Private estado As PanelState = PanelState.Expanded
        Private alturaExpandida As Integer

        Public Event PanelStateChanged As EventHandler

        Public Property TitleText As String = ""
        Public Property TitleFont As Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        Public Property TitleFontColour As Color = Color.Navy
        Public Property StartColour As Color = Color.White
        Public Property EndColour As Color = Color.LightSteelBlue
        Public Property Image As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            Padding = New Padding(0, AlturaTitulo, 0, 0)
        End Sub

        Public Property PanelState As PanelState
            Get
                Return estado
            End Get
            Set(ByVal value As PanelState)
                If value = estado Then Return
                If value = PanelState.Collapsed Then
                    alturaExpandida = Height
                    estado = value
                    Height = AlturaTitulo
                Else
                    estado = value
                    Height = alturaExpandida
                End If
                RaiseEvent PanelStateChanged(Me, EventArgs.Empty)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            ' While collapsed, a new height set from outside is the height to give back on expanding.
            If estado = PanelState.Collapsed AndAlso height <> AlturaTitulo AndAlso (specified And BoundsSpecified.Height) <> 0 Then
                alturaExpandida = height
                height = AlturaTitulo
            End If
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Friend Oculto As Boolean

        Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
            Oculto = Not value
            MyBase.SetVisibleCore(value)
            RaiseEvent PanelStateChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim titulo As New Rectangle(0, 0, Math.Max(Width, 1), AlturaTitulo)
            Using fondo As New LinearGradientBrush(titulo, StartColour, EndColour, LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(fondo, titulo)
            End Using
            Dim x As Integer = 4
            If Image IsNot Nothing Then
                e.Graphics.DrawImage(Image, x, (AlturaTitulo - Image.Height) \ 2)
                x += Image.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, TitleText, TitleFont, New Rectangle(x, 0, Width - x - AlturaTitulo, AlturaTitulo), TitleFontColour, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            TextRenderer.DrawText(e.Graphics, If(estado = PanelState.Expanded, "-", "+"), TitleFont, New Rectangle(Width - AlturaTitulo, 0, AlturaTitulo, AlturaTitulo), TitleFontColour, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            If e.Y < AlturaTitulo Then
                PanelState = If(estado = PanelState.Expanded, PanelState.Collapsed, PanelState.Expanded)
            End If
            MyBase.OnMouseClick(e)
        End Sub

    End Class

    Public Class CollapsiblePanelBar
        Inherits Panel
        Implements ISupportInitialize

        Private iniciando As Boolean

        Public Property Spacing As Integer = 8
        Public Property Border As Integer = 8

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            iniciando = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            iniciando = False
            Apila()
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim panel As CollapsiblePanel = TryCast(e.Control, CollapsiblePanel)
            If panel IsNot Nothing Then AddHandler panel.PanelStateChanged, AddressOf Panel_PanelStateChanged
            Apila()
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            MyBase.OnControlRemoved(e)
            Dim panel As CollapsiblePanel = TryCast(e.Control, CollapsiblePanel)
            If panel IsNot Nothing Then RemoveHandler panel.PanelStateChanged, AddressOf Panel_PanelStateChanged
            Apila()
        End Sub

        Private Sub Panel_PanelStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            Apila()
        End Sub

        ''' <summary>Stacks the visible panels from the top in the order they were added.</summary>
        Private Sub Apila()
            If iniciando Then Return
            Dim y As Integer = Border + AutoScrollPosition.Y
            For i As Integer = Controls.Count - 1 To 0 Step -1
                Dim c As Control = Controls(i)
                If TypeOf c Is CollapsiblePanel AndAlso CType(c, CollapsiblePanel).Oculto Then Continue For
                c.SetBounds(Border, y, Math.Max(ClientSize.Width - 2 * Border, 1), c.Height)
                y += c.Height + Spacing
            Next
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Apila()
        End Sub

    End Class

End Namespace
