''' <summary>
''' Main MDI window that hosts at most one project child, found by its Tag "proyecto", and opens the
''' template and about dialogs modally. The shared DataSet ds is filled on Load from the
''' Evolucion.xsd schema and nuevo.xmlsys. It is handed only to a new project from MenuItem2, while
''' opened or command-line projects get a fresh DataSet. Save, Save As and every new or open action
''' first scan MdiChildren for that tag, so each menu acts on the single existing project.
''' </summary>
Public Class FrmPrincipal

    ''' <summary>
    ''' Stays empty until FrmPrincipal_Load reads the schema and nuevo.xmlsys into it. Every new
    ''' project created by MenuItem2 receives this same instance rather than a copy.
    ''' </summary>
    Private ds As New DataSet

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Besides the menu click, Load calls this with e as Nothing, so the body must not use sender
    ''' or e.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim s As Form
        'El proyecto se abre en el evento para poder llamarlo al hacer click en
        'el menu o al hacer doble click en la estructura
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' Because of this check a second project is refused. The existing one is focused instead,
        ' and the wait cursor is reset before the early exit.
        For Each s In Me.MdiChildren
            If s.Tag = "proyecto" Then
                MsgBox("Ya existe un proyecto abierto", MsgBoxStyle.Exclamation + _
                    MsgBoxStyle.OKOnly, "GesMO")
                s.Focus()
                Me.Cursor = Windows.Forms.Cursors.Default
                Exit Sub
            End If
        Next
        ' The project is built on the shared ds loaded at startup, so its data starts from
        ' nuevo.xmlsys.
        Dim proyecto As New FrmEstructura(ds)
        proyecto.MdiParent = Me
        proyecto.Show()
        Me.Cursor = Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' If no child carries the "proyecto" tag, the loop ends and nothing is saved, with no message.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim s As Form
        Dim o As FrmEstructura
        For Each s In Me.MdiChildren
            If s.Tag = "proyecto" Then
                ' Assigns the tagged Form to an FrmEstructura variable, so the tag is trusted to
                ' mark only that form type.
                o = s
                o.GuardarComo()
                s.Focus()
                Exit Sub
            End If
        Next

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim s As Form
        'El proyecto se abre en el evento para poder llamarlo al hacer click en
        'el menu o al hacer doble click en la estructura
        For Each s In Me.MdiChildren
            If s.Tag = "proyecto" Then
                MsgBox("Ya existe un proyecto abierto", MsgBoxStyle.Exclamation + _
                MsgBoxStyle.OKOnly, "GesMO")
                s.Focus()
                Exit Sub
            End If
        Next
        ' A fresh DataSet is used here, so Abrir fills it from the chosen file instead of the
        ' shared template data.
        Dim proyecto As New FrmEstructura(New DataSet)
        proyecto.MdiParent = Me
        proyecto.Abrir()
        proyecto.Show()

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Me.Close()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim f As New frmPlantillas
        f.Nuevo()
        ' Dispose follows ShowDialog because a modally shown form is only hidden when closed, not
        ' disposed.
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim f As New frmPlantillas
        f.Abrir()
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim f As New frmAcercaDe
        f.Text = "Acerca de..."
        ' Sets a fixed 920 by 624 size only when opened from this menu. The startup splash in Load
        ' keeps the designer size.
        f.Size = New System.Drawing.Size(920, 624)
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Same lookup as MenuItem5 but calls Guardar. With no project open it does nothing.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim s As Form
        Dim o As FrmEstructura
        For Each s In Me.MdiChildren
            If s.Tag = "proyecto" Then
                o = s
                o.Guardar()
                s.Focus()
                Exit Sub
            End If
        Next

    End Sub

    Private Sub FrmPrincipal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim proyecto As FrmEstructura
        If Environment.GetCommandLineArgs.Length > 1 Then
            ' A first argument ending in "cortas" opens that file in the template editor. Any
            ' other argument is treated as a project path.
            If Environment.GetCommandLineArgs(1).EndsWith("cortas") Then
                Dim f As New frmPlantillas()
                f.Abrir(Environment.GetCommandLineArgs(1))
                ds.ReadXmlSchema(AppPath(True) + "Evolucion.xsd")
                ds.ReadXml(AppPath(True) + "nuevo.xmlsys")
                f.ShowDialog()
                f.Dispose()
            Else
                ' This project gets its own empty DataSet, so ds is loaded afterwards only for
                ' later new projects.
                proyecto = New FrmEstructura(New DataSet)
                proyecto.MdiParent = Me
                proyecto.NuevoPath(Environment.GetCommandLineArgs(1))
                ds.ReadXmlSchema(AppPath(True) + "Evolucion.xsd")
                ds.ReadXml(AppPath(True) + "nuevo.xmlsys")
                proyecto.Show()
            End If
        Else

            ' Refresh paints the main window before the modal splash blocks its message loop.
            Me.Refresh()
            ' ds must be filled before MenuItem2_Click below, which passes it to the new project.
            ds.ReadXmlSchema(AppPath(True) + "Evolucion.xsd")
            ds.ReadXml(AppPath(True) + "nuevo.xmlsys")
            Dim f As New frmAcercaDe()
            f.ShowDialog()
            ' The splash reports the user's choice through its Nuevo and Abrir members. Each one
            ' reuses the matching menu handler.
            If f.Nuevo Then
                MenuItem2_Click(Me, Nothing)
            End If
            If f.Abrir Then
                MenuItem3_Click(Me, Nothing)
            End If
            f.Dispose()
        End If

    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' Opens the manual from the application folder by passing its path to Process.Start.
        Process.Start(AppPath(True) + "manualgesmo.pdf")
    End Sub

End Class
