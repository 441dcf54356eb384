Partial Class frmCP
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCP))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTrituracionDM = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSierraPrecio = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSierraLT = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSierraDM = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDesenrrolloPrecio = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDesenrrolloLT = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDesenrrolloDM = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTrituracionLT = New System.Windows.Forms.TextBox
        Me.txtTrituracionPrecio = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.DataView1 = New System.Data.DataView
        Me.CollapsiblePanel2 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.txtDesenrrolloNombre = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CollapsiblePanel1 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.txtSierraNombre = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CollapsiblePanel3 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.txtTrituracionNombre = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.collapsiblePanelBar1 = New Salamander.Windows.Forms.CollapsiblePanelBar
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CollapsiblePanel2.SuspendLayout()
        Me.CollapsiblePanel1.SuspendLayout()
        Me.CollapsiblePanel3.SuspendLayout()
        CType(Me.collapsiblePanelBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.collapsiblePanelBar1.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.White
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(8, 320)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton2.Size = New System.Drawing.Size(88, 32)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "Masa en pie"
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.White
        Me.RadioButton1.Checked = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(96, 320)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton1.Size = New System.Drawing.Size(96, 32)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Masa extraida"
        Me.RadioButton1.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(104, 20)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Diámetro mínimo en cm"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTrituracionDM
        '
        Me.txtTrituracionDM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTrituracionDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrituracionDM.Location = New System.Drawing.Point(128, 56)
        Me.txtTrituracionDM.Name = "txtTrituracionDM"
        Me.txtTrituracionDM.Size = New System.Drawing.Size(32, 20)
        Me.txtTrituracionDM.TabIndex = 34
        Me.txtTrituracionDM.Text = "7"
        Me.txtTrituracionDM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 20)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Precio producto en €/m³"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSierraPrecio
        '
        Me.txtSierraPrecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSierraPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSierraPrecio.Location = New System.Drawing.Point(128, 104)
        Me.txtSierraPrecio.Name = "txtSierraPrecio"
        Me.txtSierraPrecio.Size = New System.Drawing.Size(32, 20)
        Me.txtSierraPrecio.TabIndex = 25
        Me.txtSierraPrecio.Text = "0"
        Me.txtSierraPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 20)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Longitud de troza en cm"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSierraLT
        '
        Me.txtSierraLT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSierraLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSierraLT.Location = New System.Drawing.Point(128, 80)
        Me.txtSierraLT.Name = "txtSierraLT"
        Me.txtSierraLT.Size = New System.Drawing.Size(32, 20)
        Me.txtSierraLT.TabIndex = 23
        Me.txtSierraLT.Text = "200"
        Me.txtSierraLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 20)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Diámetro mínimo en cm"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSierraDM
        '
        Me.txtSierraDM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSierraDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSierraDM.Location = New System.Drawing.Point(128, 56)
        Me.txtSierraDM.Name = "txtSierraDM"
        Me.txtSierraDM.Size = New System.Drawing.Size(32, 20)
        Me.txtSierraDM.TabIndex = 21
        Me.txtSierraDM.Text = "15"
        Me.txtSierraDM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 20)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Precio producto en €/m³"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDesenrrolloPrecio
        '
        Me.txtDesenrrolloPrecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesenrrolloPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesenrrolloPrecio.Location = New System.Drawing.Point(128, 104)
        Me.txtDesenrrolloPrecio.Name = "txtDesenrrolloPrecio"
        Me.txtDesenrrolloPrecio.Size = New System.Drawing.Size(32, 20)
        Me.txtDesenrrolloPrecio.TabIndex = 19
        Me.txtDesenrrolloPrecio.Text = "0"
        Me.txtDesenrrolloPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Longitud de troza en cm"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDesenrrolloLT
        '
        Me.txtDesenrrolloLT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesenrrolloLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesenrrolloLT.Location = New System.Drawing.Point(128, 80)
        Me.txtDesenrrolloLT.Name = "txtDesenrrolloLT"
        Me.txtDesenrrolloLT.Size = New System.Drawing.Size(32, 20)
        Me.txtDesenrrolloLT.TabIndex = 17
        Me.txtDesenrrolloLT.Text = "200"
        Me.txtDesenrrolloLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Diámetro mínimo en cm"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDesenrrolloDM
        '
        Me.txtDesenrrolloDM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesenrrolloDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesenrrolloDM.Location = New System.Drawing.Point(128, 56)
        Me.txtDesenrrolloDM.Name = "txtDesenrrolloDM"
        Me.txtDesenrrolloDM.Size = New System.Drawing.Size(32, 20)
        Me.txtDesenrrolloDM.TabIndex = 15
        Me.txtDesenrrolloDM.Text = "35"
        Me.txtDesenrrolloDM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 20)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Longitud de troza en cm"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTrituracionLT
        '
        Me.txtTrituracionLT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTrituracionLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrituracionLT.Location = New System.Drawing.Point(128, 80)
        Me.txtTrituracionLT.Name = "txtTrituracionLT"
        Me.txtTrituracionLT.Size = New System.Drawing.Size(32, 20)
        Me.txtTrituracionLT.TabIndex = 28
        Me.txtTrituracionLT.Text = "200"
        Me.txtTrituracionLT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTrituracionPrecio
        '
        Me.txtTrituracionPrecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTrituracionPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrituracionPrecio.Location = New System.Drawing.Point(128, 104)
        Me.txtTrituracionPrecio.Name = "txtTrituracionPrecio"
        Me.txtTrituracionPrecio.Size = New System.Drawing.Size(32, 20)
        Me.txtTrituracionPrecio.TabIndex = 6
        Me.txtTrituracionPrecio.Text = "0"
        Me.txtTrituracionPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 20)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Precio producto en €/m³"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataView1
        '
        '
        'CollapsiblePanel2
        '
        Me.CollapsiblePanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel2.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel2.Controls.Add(Me.txtDesenrrolloNombre)
        Me.CollapsiblePanel2.Controls.Add(Me.Label4)
        Me.CollapsiblePanel2.Controls.Add(Me.Label3)
        Me.CollapsiblePanel2.Controls.Add(Me.txtDesenrrolloPrecio)
        Me.CollapsiblePanel2.Controls.Add(Me.txtDesenrrolloDM)
        Me.CollapsiblePanel2.Controls.Add(Me.Label2)
        Me.CollapsiblePanel2.Controls.Add(Me.txtDesenrrolloLT)
        Me.CollapsiblePanel2.Controls.Add(Me.Label1)
        Me.CollapsiblePanel2.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel2.Image = Nothing
        Me.CollapsiblePanel2.Location = New System.Drawing.Point(8, 8)
        Me.CollapsiblePanel2.Name = "CollapsiblePanel2"
        Me.CollapsiblePanel2.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel2.Size = New System.Drawing.Size(224, 128)
        Me.CollapsiblePanel2.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel2.TabIndex = 39
        Me.CollapsiblePanel2.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CollapsiblePanel2.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel2.TitleText = "Destino 1"
        '
        'txtDesenrrolloNombre
        '
        Me.txtDesenrrolloNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesenrrolloNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesenrrolloNombre.Location = New System.Drawing.Point(128, 32)
        Me.txtDesenrrolloNombre.Name = "txtDesenrrolloNombre"
        Me.txtDesenrrolloNombre.Size = New System.Drawing.Size(80, 20)
        Me.txtDesenrrolloNombre.TabIndex = 21
        Me.txtDesenrrolloNombre.Text = "Desenrrollo"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Nombre del destino"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CollapsiblePanel1
        '
        Me.CollapsiblePanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel1.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel1.Controls.Add(Me.txtSierraNombre)
        Me.CollapsiblePanel1.Controls.Add(Me.Label5)
        Me.CollapsiblePanel1.Controls.Add(Me.Label8)
        Me.CollapsiblePanel1.Controls.Add(Me.txtSierraDM)
        Me.CollapsiblePanel1.Controls.Add(Me.Label6)
        Me.CollapsiblePanel1.Controls.Add(Me.txtSierraPrecio)
        Me.CollapsiblePanel1.Controls.Add(Me.Label7)
        Me.CollapsiblePanel1.Controls.Add(Me.txtSierraLT)
        Me.CollapsiblePanel1.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel1.Image = Nothing
        Me.CollapsiblePanel1.Location = New System.Drawing.Point(8, 144)
        Me.CollapsiblePanel1.Name = "CollapsiblePanel1"
        Me.CollapsiblePanel1.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel1.Size = New System.Drawing.Size(224, 128)
        Me.CollapsiblePanel1.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel1.TabIndex = 40
        Me.CollapsiblePanel1.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CollapsiblePanel1.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel1.TitleText = "Destino 2"
        '
        'txtSierraNombre
        '
        Me.txtSierraNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSierraNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSierraNombre.Location = New System.Drawing.Point(128, 32)
        Me.txtSierraNombre.Name = "txtSierraNombre"
        Me.txtSierraNombre.Size = New System.Drawing.Size(80, 20)
        Me.txtSierraNombre.TabIndex = 27
        Me.txtSierraNombre.Text = "Sierra"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 20)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Nombre del destino"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CollapsiblePanel3
        '
        Me.CollapsiblePanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel3.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel3.Controls.Add(Me.txtTrituracionNombre)
        Me.CollapsiblePanel3.Controls.Add(Me.Label9)
        Me.CollapsiblePanel3.Controls.Add(Me.Label10)
        Me.CollapsiblePanel3.Controls.Add(Me.txtTrituracionPrecio)
        Me.CollapsiblePanel3.Controls.Add(Me.txtTrituracionLT)
        Me.CollapsiblePanel3.Controls.Add(Me.Label13)
        Me.CollapsiblePanel3.Controls.Add(Me.Label11)
        Me.CollapsiblePanel3.Controls.Add(Me.txtTrituracionDM)
        Me.CollapsiblePanel3.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel3.Image = Nothing
        Me.CollapsiblePanel3.Location = New System.Drawing.Point(8, 280)
        Me.CollapsiblePanel3.Name = "CollapsiblePanel3"
        Me.CollapsiblePanel3.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel3.Size = New System.Drawing.Size(224, 136)
        Me.CollapsiblePanel3.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel3.TabIndex = 41
        Me.CollapsiblePanel3.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CollapsiblePanel3.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel3.TitleText = "Destino 3"
        '
        'txtTrituracionNombre
        '
        Me.txtTrituracionNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTrituracionNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTrituracionNombre.Location = New System.Drawing.Point(128, 32)
        Me.txtTrituracionNombre.Name = "txtTrituracionNombre"
        Me.txtTrituracionNombre.Size = New System.Drawing.Size(80, 20)
        Me.txtTrituracionNombre.TabIndex = 36
        Me.txtTrituracionNombre.Text = "Trituracion"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 20)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Nombre del destino"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'collapsiblePanelBar1
        '
        Me.collapsiblePanelBar1.AutoScroll = True
        Me.collapsiblePanelBar1.AutoScrollMargin = New System.Drawing.Size(8, 8)
        Me.collapsiblePanelBar1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.collapsiblePanelBar1.Border = 8
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel3)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel1)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel2)
        Me.collapsiblePanelBar1.Location = New System.Drawing.Point(0, 0)
        Me.collapsiblePanelBar1.Name = "collapsiblePanelBar1"
        Me.collapsiblePanelBar1.Size = New System.Drawing.Size(240, 424)
        Me.collapsiblePanelBar1.Spacing = 8
        Me.collapsiblePanelBar1.TabIndex = 42
        '
        'LinkLabel7
        '
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.LinkColor = System.Drawing.Color.OliveDrab
        Me.LinkLabel7.Location = New System.Drawing.Point(16, 424)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(96, 32)
        Me.LinkLabel7.TabIndex = 43
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Clasificar"
        Me.LinkLabel7.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(248, 240)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox1.Size = New System.Drawing.Size(216, 32)
        Me.CheckBox1.TabIndex = 46
        Me.CheckBox1.Text = "Visualizar informe con los resultados de la clasificación de productos"
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(464, 8)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(392, 456)
        Me.DataGrid1.TabIndex = 47
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(256, 40)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(176, 128)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 48
        Me.PictureBox4.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(296, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 48)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "Iniciar clasificación"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(248, 200)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox2.Size = New System.Drawing.Size(216, 32)
        Me.CheckBox2.TabIndex = 50
        Me.CheckBox2.Text = "Guardar esta configuración de destinos como valores por defecto"
        '
        'frmCP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 420)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.LinkLabel7)
        Me.Controls.Add(Me.collapsiblePanelBar1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.PictureBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clasif. de productos"
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CollapsiblePanel2.ResumeLayout(False)
        Me.CollapsiblePanel1.ResumeLayout(False)
        Me.CollapsiblePanel3.ResumeLayout(False)
        CType(Me.collapsiblePanelBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.collapsiblePanelBar1.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTrituracionDM As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSierraPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSierraLT As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSierraDM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDesenrrolloPrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDesenrrolloLT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDesenrrolloDM As System.Windows.Forms.TextBox
    Friend WithEvents txtTrituracionPrecio As System.Windows.Forms.TextBox
    Friend WithEvents DataView1 As System.Data.DataView
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTrituracionLT As System.Windows.Forms.TextBox
    Friend WithEvents CollapsiblePanel2 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents CollapsiblePanel1 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents CollapsiblePanel3 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents collapsiblePanelBar1 As Salamander.Windows.Forms.CollapsiblePanelBar
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtDesenrrolloNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSierraNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTrituracionNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
#End Region

End Class
