Partial Class FrmEstructura
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdEstimarHo As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdEstimarS As System.Windows.Forms.Button
    Friend WithEvents cmdEstimarG As System.Windows.Forms.Button
    Friend WithEvents txtS As System.Windows.Forms.TextBox
    Friend WithEvents txtN As System.Windows.Forms.TextBox
    Friend WithEvents txtHo As System.Windows.Forms.TextBox
    Friend WithEvents txtEdad As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre_Rodal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnIniciaSimulacion As System.Windows.Forms.Button
    Friend WithEvents chkClaraPrevia As System.Windows.Forms.CheckBox
    Friend WithEvents txtG As System.Windows.Forms.TextBox
    Friend WithEvents cmdEstimarN As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboModelo As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents CollapsiblePanel6 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents collapsiblePanelBar1 As Salamander.Windows.Forms.CollapsiblePanelBar
    Friend WithEvents CollapsiblePanel2 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CollapsiblePanel1 As Salamander.Windows.Forms.CollapsiblePanel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmEstructura))
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdEstimarN = New System.Windows.Forms.Button()
        Me.txtG = New System.Windows.Forms.TextBox()
        Me.cmdEstimarG = New System.Windows.Forms.Button()
        Me.cmdEstimarS = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdEstimarHo = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtN = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEdad = New System.Windows.Forms.TextBox()
        Me.txtNombre_Rodal = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboModelo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnIniciaSimulacion = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.chkClaraPrevia = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider()
        Me.CollapsiblePanel6 = New Salamander.Windows.Forms.CollapsiblePanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CollapsiblePanel1 = New Salamander.Windows.Forms.CollapsiblePanel()
        Me.collapsiblePanelBar1 = New Salamander.Windows.Forms.CollapsiblePanelBar()
        Me.CollapsiblePanel2 = New Salamander.Windows.Forms.CollapsiblePanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.CollapsiblePanel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.CollapsiblePanel1.SuspendLayout()
        CType(Me.collapsiblePanelBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.collapsiblePanelBar1.SuspendLayout()
        Me.CollapsiblePanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox1.DisplayMember = "Nombre_Rodal"
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(8, 32)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox1.Size = New System.Drawing.Size(152, 285)
        Me.ListBox1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ListBox1, "Lista de rodales")
        '
        'cmdNuevo
        '
        Me.cmdNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevo.Location = New System.Drawing.Point(16, 336)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(64, 24)
        Me.cmdNuevo.TabIndex = 1
        Me.cmdNuevo.Text = "&Nuevo"
        Me.ToolTip1.SetToolTip(Me.cmdNuevo, "Añade un nuevo rodal a la lista de rodales")
        '
        'cmdEliminar
        '
        Me.cmdEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEliminar.Location = New System.Drawing.Point(88, 336)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(64, 24)
        Me.cmdEliminar.TabIndex = 2
        Me.cmdEliminar.Text = "&Eliminar"
        Me.ToolTip1.SetToolTip(Me.cmdEliminar, "Elimina el rodal selecionado de la lista")
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.cmdEstimarN)
        Me.GroupBox1.Controls.Add(Me.txtG)
        Me.GroupBox1.Controls.Add(Me.cmdEstimarG)
        Me.GroupBox1.Controls.Add(Me.cmdEstimarS)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmdEstimarHo)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtN)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtS)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtHo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtEdad)
        Me.GroupBox1.Controls.Add(Me.txtNombre_Rodal)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cboModelo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(-8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 296)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Estado Inicial"
        '
        'cmdEstimarN
        '
        Me.cmdEstimarN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEstimarN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstimarN.Image = CType(resources.GetObject("cmdEstimarN.Image"), System.Drawing.Image)
        Me.cmdEstimarN.Location = New System.Drawing.Point(176, 184)
        Me.cmdEstimarN.Name = "cmdEstimarN"
        Me.cmdEstimarN.Size = New System.Drawing.Size(19, 20)
        Me.cmdEstimarN.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmdEstimarN, "Calcular N a partir de Ho y G")
        Me.cmdEstimarN.Visible = False
        '
        'txtG
        '
        Me.txtG.AcceptsReturn = True
        Me.txtG.AcceptsTab = True
        Me.txtG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtG.Location = New System.Drawing.Point(104, 216)
        Me.txtG.Name = "txtG"
        Me.txtG.Size = New System.Drawing.Size(56, 20)
        Me.txtG.TabIndex = 5
        Me.txtG.Text = ""
        Me.txtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdEstimarG
        '
        Me.cmdEstimarG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEstimarG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstimarG.Image = CType(resources.GetObject("cmdEstimarG.Image"), System.Drawing.Image)
        Me.cmdEstimarG.Location = New System.Drawing.Point(176, 216)
        Me.cmdEstimarG.Name = "cmdEstimarG"
        Me.cmdEstimarG.Size = New System.Drawing.Size(19, 20)
        Me.cmdEstimarG.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmdEstimarG, "Calcular G a partir de Ho y N")
        '
        'cmdEstimarS
        '
        Me.cmdEstimarS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEstimarS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstimarS.Image = CType(resources.GetObject("cmdEstimarS.Image"), System.Drawing.Image)
        Me.cmdEstimarS.Location = New System.Drawing.Point(176, 152)
        Me.cmdEstimarS.Name = "cmdEstimarS"
        Me.cmdEstimarS.Size = New System.Drawing.Size(19, 20)
        Me.cmdEstimarS.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdEstimarS, "Calcular IS a partir de t  y Ho")
        '
        'Label6
        '
        Me.Label6.AccessibleName = ""
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "IS (m)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label6, "Índice de sitio")
        '
        'cmdEstimarHo
        '
        Me.cmdEstimarHo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEstimarHo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstimarHo.Image = CType(resources.GetObject("cmdEstimarHo.Image"), System.Drawing.Image)
        Me.cmdEstimarHo.Location = New System.Drawing.Point(176, 120)
        Me.cmdEstimarHo.Name = "cmdEstimarHo"
        Me.cmdEstimarHo.Size = New System.Drawing.Size(19, 20)
        Me.cmdEstimarHo.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdEstimarHo, "Calcular Ho a partir de  t e IS")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "G (m²/ha)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label4, "Área basimétrica")
        '
        'txtN
        '
        Me.txtN.AcceptsReturn = True
        Me.txtN.AcceptsTab = True
        Me.txtN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtN.Location = New System.Drawing.Point(104, 184)
        Me.txtN.Name = "txtN"
        Me.txtN.Size = New System.Drawing.Size(56, 20)
        Me.txtN.TabIndex = 4
        Me.txtN.Text = ""
        Me.txtN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = " N (pies/ha)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label3, "Número de pies por hectárea ")
        '
        'txtS
        '
        Me.txtS.AcceptsReturn = True
        Me.txtS.AcceptsTab = True
        Me.txtS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtS.Location = New System.Drawing.Point(104, 152)
        Me.txtS.Name = "txtS"
        Me.txtS.Size = New System.Drawing.Size(56, 20)
        Me.txtS.TabIndex = 3
        Me.txtS.Text = ""
        Me.txtS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AccessibleName = ""
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = " Ho (m)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "Altura dominante")
        '
        'txtHo
        '
        Me.txtHo.AcceptsReturn = True
        Me.txtHo.AcceptsTab = True
        Me.txtHo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHo.Location = New System.Drawing.Point(104, 120)
        Me.txtHo.Name = "txtHo"
        Me.txtHo.Size = New System.Drawing.Size(56, 20)
        Me.txtHo.TabIndex = 2
        Me.txtHo.Text = ""
        Me.txtHo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "t  (años)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label1, "Edad")
        '
        'txtEdad
        '
        Me.txtEdad.AcceptsReturn = True
        Me.txtEdad.AcceptsTab = True
        Me.txtEdad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEdad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEdad.Location = New System.Drawing.Point(104, 88)
        Me.txtEdad.Name = "txtEdad"
        Me.txtEdad.Size = New System.Drawing.Size(56, 20)
        Me.txtEdad.TabIndex = 1
        Me.txtEdad.Text = ""
        Me.txtEdad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNombre_Rodal
        '
        Me.txtNombre_Rodal.AcceptsReturn = True
        Me.txtNombre_Rodal.AcceptsTab = True
        Me.txtNombre_Rodal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombre_Rodal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombre_Rodal.Location = New System.Drawing.Point(104, 56)
        Me.txtNombre_Rodal.Name = "txtNombre_Rodal"
        Me.txtNombre_Rodal.Size = New System.Drawing.Size(152, 20)
        Me.txtNombre_Rodal.TabIndex = 0
        Me.txtNombre_Rodal.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtNombre_Rodal, "Especifica un nombre para el rodal")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Nombre rodal"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboModelo
        '
        Me.cboModelo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.cboModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboModelo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModelo.Location = New System.Drawing.Point(104, 24)
        Me.cboModelo.Name = "cboModelo"
        Me.cboModelo.Size = New System.Drawing.Size(152, 22)
        Me.cboModelo.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.cboModelo, "Selecciona modelo")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Modelo:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnIniciaSimulacion
        '
        Me.btnIniciaSimulacion.BackColor = System.Drawing.Color.White
        Me.btnIniciaSimulacion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIniciaSimulacion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIniciaSimulacion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIniciaSimulacion.Location = New System.Drawing.Point(96, 48)
        Me.btnIniciaSimulacion.Name = "btnIniciaSimulacion"
        Me.btnIniciaSimulacion.Size = New System.Drawing.Size(152, 24)
        Me.btnIniciaSimulacion.TabIndex = 0
        Me.btnIniciaSimulacion.Text = "&Iniciar simulación..."
        Me.ToolTip1.SetToolTip(Me.btnIniciaSimulacion, "Iniciar el módulo de simulación")
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "gesmo"
        Me.SaveFileDialog1.Filter = "Archivos Gesmo|*.gesmo"
        Me.SaveFileDialog1.Title = "Guardar como..."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "gesmo"
        Me.OpenFileDialog1.Filter = "Archivos GesMo|*.gesmo"
        Me.OpenFileDialog1.Title = "Abrir..."
        '
        'chkClaraPrevia
        '
        Me.chkClaraPrevia.Checked = True
        Me.chkClaraPrevia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClaraPrevia.Location = New System.Drawing.Point(80, 360)
        Me.chkClaraPrevia.Name = "chkClaraPrevia"
        Me.chkClaraPrevia.Size = New System.Drawing.Size(80, 32)
        Me.chkClaraPrevia.TabIndex = 1
        Me.chkClaraPrevia.Text = "Considerar mortalidad"
        Me.chkClaraPrevia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkClaraPrevia, "Este botón deberá estar presionado para indicar que ha existido una clara antes d" & _
        "e la edad inicial de la simulación ")
        Me.chkClaraPrevia.Visible = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CollapsiblePanel6
        '
        Me.CollapsiblePanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel6.BackColor = System.Drawing.Color.Transparent
        Me.CollapsiblePanel6.Controls.Add(Me.GroupBox1)
        Me.CollapsiblePanel6.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel6.Image = Nothing
        Me.CollapsiblePanel6.Location = New System.Drawing.Point(8, 8)
        Me.CollapsiblePanel6.Name = "CollapsiblePanel6"
        Me.CollapsiblePanel6.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel6.Size = New System.Drawing.Size(264, 256)
        Me.CollapsiblePanel6.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel6.TabIndex = 22
        Me.CollapsiblePanel6.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CollapsiblePanel6.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel6.TitleText = "Estado inicial"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CollapsiblePanel1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(168, 424)
        Me.Panel1.TabIndex = 23
        '
        'CollapsiblePanel1
        '
        Me.CollapsiblePanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel1.BackColor = System.Drawing.Color.Transparent
        Me.CollapsiblePanel1.Controls.Add(Me.ListBox1)
        Me.CollapsiblePanel1.Controls.Add(Me.cmdEliminar)
        Me.CollapsiblePanel1.Controls.Add(Me.cmdNuevo)
        Me.CollapsiblePanel1.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CollapsiblePanel1.Image = Nothing
        Me.CollapsiblePanel1.Location = New System.Drawing.Point(8, 8)
        Me.CollapsiblePanel1.Name = "CollapsiblePanel1"
        Me.CollapsiblePanel1.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel1.Size = New System.Drawing.Size(164, 368)
        Me.CollapsiblePanel1.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel1.TabIndex = 23
        Me.CollapsiblePanel1.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CollapsiblePanel1.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel1.TitleText = "Lista de rodales"
        '
        'collapsiblePanelBar1
        '
        Me.collapsiblePanelBar1.AutoScroll = True
        Me.collapsiblePanelBar1.AutoScrollMargin = New System.Drawing.Size(8, 8)
        Me.collapsiblePanelBar1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.collapsiblePanelBar1.Border = 8
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel2)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel6)
        Me.collapsiblePanelBar1.Location = New System.Drawing.Point(176, 8)
        Me.collapsiblePanelBar1.Name = "collapsiblePanelBar1"
        Me.collapsiblePanelBar1.Size = New System.Drawing.Size(280, 368)
        Me.collapsiblePanelBar1.Spacing = 8
        Me.collapsiblePanelBar1.TabIndex = 25
        '
        'CollapsiblePanel2
        '
        Me.CollapsiblePanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel2.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel2.Controls.Add(Me.btnIniciaSimulacion)
        Me.CollapsiblePanel2.Controls.Add(Me.PictureBox1)
        Me.CollapsiblePanel2.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel2.Image = Nothing
        Me.CollapsiblePanel2.Location = New System.Drawing.Point(8, 272)
        Me.CollapsiblePanel2.Name = "CollapsiblePanel2"
        Me.CollapsiblePanel2.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel2.Size = New System.Drawing.Size(264, 88)
        Me.CollapsiblePanel2.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel2.TabIndex = 25
        Me.CollapsiblePanel2.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CollapsiblePanel2.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel2.TitleText = "Simulación"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 56)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'FrmEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 384)
        Me.Controls.Add(Me.collapsiblePanelBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkClaraPrevia)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmEstructura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "proyecto"
        Me.Text = "Rodales: Nuevo proyecto"
        Me.GroupBox1.ResumeLayout(False)
        Me.CollapsiblePanel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.CollapsiblePanel1.ResumeLayout(False)
        CType(Me.collapsiblePanelBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.collapsiblePanelBar1.ResumeLayout(False)
        Me.CollapsiblePanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
