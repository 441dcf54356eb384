Option Strict Off
Option Explicit On 

Partial Public Class frmEvolucion
    Inherits System.Windows.Forms.Form
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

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

    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn9 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn10 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn11 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn12 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn13 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn14 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn15 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridBoolColumn1 As System.Windows.Forms.DataGridBoolColumn
    Friend WithEvents cmdCF As System.Windows.Forms.Button
    Friend WithEvents cmdImprimir As System.Windows.Forms.Button
    Private WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFiltro As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkClara As System.Windows.Forms.CheckBox
    Friend WithEvents chkGraph As System.Windows.Forms.CheckBox
    Friend WithEvents rbtG100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtG As System.Windows.Forms.RadioButton
    Friend WithEvents rbtN100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNdc As System.Windows.Forms.RadioButton
    Friend WithEvents rbtN As System.Windows.Forms.RadioButton
    Friend WithEvents PanelClara As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelOpciones As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkOpciones As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdPlantilla As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkFiltroMarcar As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdOkFiltrard As System.Windows.Forms.Button
    Friend WithEvents PanelFiltro As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdDesagregacion As System.Windows.Forms.Button
    Friend WithEvents tbCS As System.Windows.Forms.TrackBar
    Friend WithEvents tbCB As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdCP As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn16 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkMortalidad As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Private WithEvents linkLabel3 As System.Windows.Forms.LinkLabel
    Private WithEvents linkLabel2 As System.Windows.Forms.LinkLabel
    Private WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents collapsiblePanelBar1 As Salamander.Windows.Forms.CollapsiblePanelBar
    Friend WithEvents CollapsiblePanel2 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CollapsiblePanel3 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents CollapsiblePanel4 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents CollapsiblePanel5 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents CollapsiblePanel6 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents CollapsiblePanel7 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents collapsiblePanel1 As Salamander.Windows.Forms.CollapsiblePanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdGraph As System.Windows.Forms.Button
    Friend WithEvents panelgraph As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridTextBoxColumn17 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn18 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn19 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn20 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn21 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn22 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Rt1 As RichTextBoxEx
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEvolucion))
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn15 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn16 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn17 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn18 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn19 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn20 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn12 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn13 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn14 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn21 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn22 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn9 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.cmdCF = New System.Windows.Forms.Button
        Me.cmdImprimir = New System.Windows.Forms.Button
        Me.chkFiltro = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdCP = New System.Windows.Forms.Button
        Me.cmdDesagregacion = New System.Windows.Forms.Button
        Me.chkFiltroMarcar = New System.Windows.Forms.CheckBox
        Me.cmdPlantilla = New System.Windows.Forms.Button
        Me.chkOpciones = New System.Windows.Forms.CheckBox
        Me.chkGraph = New System.Windows.Forms.CheckBox
        Me.chkClara = New System.Windows.Forms.CheckBox
        Me.PanelFiltro = New System.Windows.Forms.Panel
        Me.cmdOkFiltrard = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelOpciones = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PanelClara = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.panelgraph = New System.Windows.Forms.Panel
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.cmdGraph = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbCS = New System.Windows.Forms.TrackBar
        Me.tbCB = New System.Windows.Forms.TrackBar
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.chkMortalidad = New System.Windows.Forms.CheckBox
        Me.linkLabel3 = New System.Windows.Forms.LinkLabel
        Me.linkLabel2 = New System.Windows.Forms.LinkLabel
        Me.linkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Rt1 = New RTBExVB.RichTextBoxEx
        Me.collapsiblePanelBar1 = New Salamander.Windows.Forms.CollapsiblePanelBar
        Me.CollapsiblePanel5 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.LinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.CollapsiblePanel6 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.CollapsiblePanel3 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.LinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.CollapsiblePanel7 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.CollapsiblePanel2 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.CollapsiblePanel4 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.LinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.collapsiblePanel1 = New Salamander.Windows.Forms.CollapsiblePanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelFiltro.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOpciones.SuspendLayout()
        Me.PanelClara.SuspendLayout()
        Me.panelgraph.SuspendLayout()
        CType(Me.tbCS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbCB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.collapsiblePanelBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.collapsiblePanelBar1.SuspendLayout()
        Me.CollapsiblePanel5.SuspendLayout()
        Me.CollapsiblePanel6.SuspendLayout()
        Me.CollapsiblePanel3.SuspendLayout()
        Me.CollapsiblePanel7.SuspendLayout()
        Me.CollapsiblePanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.CollapsiblePanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowNavigation = False
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.LightGray
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackColor = System.Drawing.Color.DarkGray
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGrid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.Silver
        Me.DataGrid1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.DataGrid1.CaptionForeColor = System.Drawing.Color.Navy
        Me.DataGrid1.CaptionVisible = False
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid1.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.Silver
        Me.DataGrid1.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.DataGrid1.LinkColor = System.Drawing.Color.Navy
        Me.DataGrid1.Location = New System.Drawing.Point(0, 0)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsBackColor = System.Drawing.Color.White
        Me.DataGrid1.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid1.PreferredRowHeight = 18
        Me.DataGrid1.RowHeaderWidth = 15
        Me.DataGrid1.SelectionBackColor = System.Drawing.Color.Navy
        Me.DataGrid1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid1.Size = New System.Drawing.Size(672, 608)
        Me.DataGrid1.TabIndex = 1
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.AllowSorting = False
        Me.DataGridTableStyle1.AlternatingBackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.ForeColor = System.Drawing.Color.Black
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn15, Me.DataGridTextBoxColumn16, Me.DataGridTextBoxColumn4, Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn17, Me.DataGridTextBoxColumn18, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7, Me.DataGridTextBoxColumn8, Me.DataGridTextBoxColumn19, Me.DataGridTextBoxColumn20, Me.DataGridTextBoxColumn12, Me.DataGridTextBoxColumn13, Me.DataGridTextBoxColumn14, Me.DataGridTextBoxColumn21, Me.DataGridTextBoxColumn22, Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn11, Me.DataGridBoolColumn1})
        Me.DataGridTableStyle1.GridLineStyle = System.Windows.Forms.DataGridLineStyle.None
        Me.DataGridTableStyle1.HeaderBackColor = System.Drawing.Color.Silver
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGridTableStyle1.MappingName = "Evolucion"
        Me.DataGridTableStyle1.PreferredColumnWidth = 40
        Me.DataGridTableStyle1.PreferredRowHeight = 25
        Me.DataGridTableStyle1.RowHeadersVisible = False
        Me.DataGridTableStyle1.RowHeaderWidth = 15
        Me.DataGridTableStyle1.SelectionBackColor = System.Drawing.Color.SandyBrown
        Me.DataGridTableStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "t"
        Me.DataGridTextBoxColumn1.MappingName = "Edad"
        Me.DataGridTextBoxColumn1.NullText = ""
        Me.DataGridTextBoxColumn1.ReadOnly = True
        Me.DataGridTextBoxColumn1.Width = 25
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn2.Format = "###0.0"
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Ho"
        Me.DataGridTextBoxColumn2.MappingName = "Ho"
        Me.DataGridTextBoxColumn2.NullText = ""
        Me.DataGridTextBoxColumn2.ReadOnly = True
        Me.DataGridTextBoxColumn2.Width = 40
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn3.Format = "###0"
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "N"
        Me.DataGridTextBoxColumn3.MappingName = "N"
        Me.DataGridTextBoxColumn3.NullText = ""
        Me.DataGridTextBoxColumn3.ReadOnly = True
        Me.DataGridTextBoxColumn3.Width = 35
        '
        'DataGridTextBoxColumn15
        '
        Me.DataGridTextBoxColumn15.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn15.Format = "###0.0"
        Me.DataGridTextBoxColumn15.FormatInfo = Nothing
        Me.DataGridTextBoxColumn15.HeaderText = "dg"
        Me.DataGridTextBoxColumn15.MappingName = "Dg"
        Me.DataGridTextBoxColumn15.ReadOnly = True
        Me.DataGridTextBoxColumn15.Width = 35
        '
        'DataGridTextBoxColumn16
        '
        Me.DataGridTextBoxColumn16.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn16.Format = "###0.0"
        Me.DataGridTextBoxColumn16.FormatInfo = Nothing
        Me.DataGridTextBoxColumn16.HeaderText = "IH"
        Me.DataGridTextBoxColumn16.MappingName = "IH"
        Me.DataGridTextBoxColumn16.ReadOnly = True
        Me.DataGridTextBoxColumn16.Width = 35
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn4.Format = "###0.0"
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "G"
        Me.DataGridTextBoxColumn4.MappingName = "G"
        Me.DataGridTextBoxColumn4.NullText = ""
        Me.DataGridTextBoxColumn4.ReadOnly = True
        Me.DataGridTextBoxColumn4.Width = 40
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn5.Format = "###0.0"
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "V"
        Me.DataGridTextBoxColumn5.MappingName = "V"
        Me.DataGridTextBoxColumn5.NullText = ""
        Me.DataGridTextBoxColumn5.ReadOnly = True
        Me.DataGridTextBoxColumn5.Width = 40
        '
        'DataGridTextBoxColumn17
        '
        Me.DataGridTextBoxColumn17.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn17.Format = "###0.0"
        Me.DataGridTextBoxColumn17.FormatInfo = Nothing
        Me.DataGridTextBoxColumn17.HeaderText = "W"
        Me.DataGridTextBoxColumn17.MappingName = "P"
        Me.DataGridTextBoxColumn17.ReadOnly = True
        Me.DataGridTextBoxColumn17.Width = 40
        '
        'DataGridTextBoxColumn18
        '
        Me.DataGridTextBoxColumn18.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn18.Format = "###0.0"
        Me.DataGridTextBoxColumn18.FormatInfo = Nothing
        Me.DataGridTextBoxColumn18.HeaderText = "C"
        Me.DataGridTextBoxColumn18.MappingName = "C"
        Me.DataGridTextBoxColumn18.ReadOnly = True
        Me.DataGridTextBoxColumn18.Width = 40
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn6.Format = "###0"
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Ne"
        Me.DataGridTextBoxColumn6.MappingName = "Ne"
        Me.DataGridTextBoxColumn6.NullText = ""
        Me.DataGridTextBoxColumn6.ReadOnly = True
        Me.DataGridTextBoxColumn6.Width = 35
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn7.Format = "###0.0"
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "Ge"
        Me.DataGridTextBoxColumn7.MappingName = "Ge"
        Me.DataGridTextBoxColumn7.NullText = ""
        Me.DataGridTextBoxColumn7.ReadOnly = True
        Me.DataGridTextBoxColumn7.Width = 40
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn8.Format = "###0.0"
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Ve"
        Me.DataGridTextBoxColumn8.MappingName = "Ve"
        Me.DataGridTextBoxColumn8.NullText = ""
        Me.DataGridTextBoxColumn8.ReadOnly = True
        Me.DataGridTextBoxColumn8.Width = 40
        '
        'DataGridTextBoxColumn19
        '
        Me.DataGridTextBoxColumn19.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn19.Format = "###0.0"
        Me.DataGridTextBoxColumn19.FormatInfo = Nothing
        Me.DataGridTextBoxColumn19.HeaderText = "We"
        Me.DataGridTextBoxColumn19.MappingName = "Pe"
        Me.DataGridTextBoxColumn19.ReadOnly = True
        Me.DataGridTextBoxColumn19.Width = 40
        '
        'DataGridTextBoxColumn20
        '
        Me.DataGridTextBoxColumn20.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn20.Format = "###0.0"
        Me.DataGridTextBoxColumn20.FormatInfo = Nothing
        Me.DataGridTextBoxColumn20.HeaderText = "Ce"
        Me.DataGridTextBoxColumn20.MappingName = "Ce"
        Me.DataGridTextBoxColumn20.ReadOnly = True
        Me.DataGridTextBoxColumn20.Width = 40
        '
        'DataGridTextBoxColumn12
        '
        Me.DataGridTextBoxColumn12.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn12.Format = "###0"
        Me.DataGridTextBoxColumn12.FormatInfo = Nothing
        Me.DataGridTextBoxColumn12.HeaderText = "Np"
        Me.DataGridTextBoxColumn12.MappingName = "Ndc"
        Me.DataGridTextBoxColumn12.NullText = "0"
        Me.DataGridTextBoxColumn12.ReadOnly = True
        Me.DataGridTextBoxColumn12.Width = 35
        '
        'DataGridTextBoxColumn13
        '
        Me.DataGridTextBoxColumn13.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn13.Format = "###0.0"
        Me.DataGridTextBoxColumn13.FormatInfo = Nothing
        Me.DataGridTextBoxColumn13.HeaderText = "Gp"
        Me.DataGridTextBoxColumn13.MappingName = "Gdc"
        Me.DataGridTextBoxColumn13.NullText = "0"
        Me.DataGridTextBoxColumn13.ReadOnly = True
        Me.DataGridTextBoxColumn13.Width = 40
        '
        'DataGridTextBoxColumn14
        '
        Me.DataGridTextBoxColumn14.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn14.Format = "###0.0"
        Me.DataGridTextBoxColumn14.FormatInfo = Nothing
        Me.DataGridTextBoxColumn14.HeaderText = "Vp"
        Me.DataGridTextBoxColumn14.MappingName = "Vdc"
        Me.DataGridTextBoxColumn14.ReadOnly = True
        Me.DataGridTextBoxColumn14.Width = 40
        '
        'DataGridTextBoxColumn21
        '
        Me.DataGridTextBoxColumn21.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn21.Format = "###0.0"
        Me.DataGridTextBoxColumn21.FormatInfo = Nothing
        Me.DataGridTextBoxColumn21.HeaderText = "Wp"
        Me.DataGridTextBoxColumn21.MappingName = "Pdc"
        Me.DataGridTextBoxColumn21.ReadOnly = True
        Me.DataGridTextBoxColumn21.Width = 40
        '
        'DataGridTextBoxColumn22
        '
        Me.DataGridTextBoxColumn22.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn22.Format = "###0.0"
        Me.DataGridTextBoxColumn22.FormatInfo = Nothing
        Me.DataGridTextBoxColumn22.HeaderText = "Cp"
        Me.DataGridTextBoxColumn22.MappingName = "Cdc"
        Me.DataGridTextBoxColumn22.ReadOnly = True
        Me.DataGridTextBoxColumn22.Width = 40
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn9.Format = "###0.0"
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "Vt"
        Me.DataGridTextBoxColumn9.MappingName = "Vt"
        Me.DataGridTextBoxColumn9.NullText = ""
        Me.DataGridTextBoxColumn9.ReadOnly = True
        Me.DataGridTextBoxColumn9.Width = 40
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn10.Format = "###0.00"
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Cm"
        Me.DataGridTextBoxColumn10.MappingName = "Cm"
        Me.DataGridTextBoxColumn10.NullText = ""
        Me.DataGridTextBoxColumn10.ReadOnly = True
        Me.DataGridTextBoxColumn10.Width = 35
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridTextBoxColumn11.Format = "###0.00"
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Cc"
        Me.DataGridTextBoxColumn11.MappingName = "Cc"
        Me.DataGridTextBoxColumn11.NullText = ""
        Me.DataGridTextBoxColumn11.ReadOnly = True
        Me.DataGridTextBoxColumn11.Width = 35
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.AllowNull = False
        Me.DataGridBoolColumn1.FalseValue = CType(False, Object)
        Me.DataGridBoolColumn1.HeaderText = "Filtro"
        Me.DataGridBoolColumn1.MappingName = "filtro"
        Me.DataGridBoolColumn1.NullValue = "False"
        Me.DataGridBoolColumn1.TrueValue = CType(True, Object)
        Me.DataGridBoolColumn1.Width = 35
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(106, 64)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(36, 21)
        Me.NumericUpDown1.TabIndex = 11
        Me.NumericUpDown1.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown1.Visible = False
        '
        'cmdCF
        '
        Me.cmdCF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCF.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCF.ForeColor = System.Drawing.Color.Navy
        Me.cmdCF.Location = New System.Drawing.Point(0, 168)
        Me.cmdCF.Name = "cmdCF"
        Me.cmdCF.Size = New System.Drawing.Size(32, 24)
        Me.cmdCF.TabIndex = 7
        Me.cmdCF.Text = "CF"
        Me.ToolTip1.SetToolTip(Me.cmdCF, "Corta final")
        '
        'cmdImprimir
        '
        Me.cmdImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImprimir.Image = CType(resources.GetObject("cmdImprimir.Image"), System.Drawing.Image)
        Me.cmdImprimir.Location = New System.Drawing.Point(0, 320)
        Me.cmdImprimir.Name = "cmdImprimir"
        Me.cmdImprimir.Size = New System.Drawing.Size(32, 24)
        Me.cmdImprimir.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cmdImprimir, "Informe")
        '
        'chkFiltro
        '
        Me.chkFiltro.BackColor = System.Drawing.Color.Transparent
        Me.chkFiltro.Location = New System.Drawing.Point(80, 48)
        Me.chkFiltro.Name = "chkFiltro"
        Me.chkFiltro.Size = New System.Drawing.Size(96, 24)
        Me.chkFiltro.TabIndex = 21
        Me.chkFiltro.Text = "Filtro"
        Me.ToolTip1.SetToolTip(Me.chkFiltro, "Aplicar filtro")
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.cmdCP)
        Me.Panel3.Controls.Add(Me.cmdDesagregacion)
        Me.Panel3.Controls.Add(Me.chkFiltroMarcar)
        Me.Panel3.Controls.Add(Me.cmdPlantilla)
        Me.Panel3.Controls.Add(Me.chkOpciones)
        Me.Panel3.Controls.Add(Me.chkGraph)
        Me.Panel3.Controls.Add(Me.chkClara)
        Me.Panel3.Controls.Add(Me.cmdImprimir)
        Me.Panel3.Controls.Add(Me.PanelFiltro)
        Me.Panel3.Controls.Add(Me.PanelOpciones)
        Me.Panel3.Controls.Add(Me.cmdCF)
        Me.Panel3.Controls.Add(Me.PanelClara)
        Me.Panel3.Location = New System.Drawing.Point(1148, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(646, 464)
        Me.Panel3.TabIndex = 22
        '
        'cmdCP
        '
        Me.cmdCP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCP.Image = CType(resources.GetObject("cmdCP.Image"), System.Drawing.Image)
        Me.cmdCP.Location = New System.Drawing.Point(0, 384)
        Me.cmdCP.Name = "cmdCP"
        Me.cmdCP.Size = New System.Drawing.Size(32, 24)
        Me.cmdCP.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.cmdCP, "Clasificación de productos")
        '
        'cmdDesagregacion
        '
        Me.cmdDesagregacion.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesagregacion.Image = CType(resources.GetObject("cmdDesagregacion.Image"), System.Drawing.Image)
        Me.cmdDesagregacion.Location = New System.Drawing.Point(0, 360)
        Me.cmdDesagregacion.Name = "cmdDesagregacion"
        Me.cmdDesagregacion.Size = New System.Drawing.Size(32, 24)
        Me.cmdDesagregacion.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.cmdDesagregacion, "Desagregación")
        '
        'chkFiltroMarcar
        '
        Me.chkFiltroMarcar.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFiltroMarcar.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.chkFiltroMarcar.ForeColor = System.Drawing.Color.Navy
        Me.chkFiltroMarcar.Image = CType(resources.GetObject("chkFiltroMarcar.Image"), System.Drawing.Image)
        Me.chkFiltroMarcar.Location = New System.Drawing.Point(0, 232)
        Me.chkFiltroMarcar.Name = "chkFiltroMarcar"
        Me.chkFiltroMarcar.Size = New System.Drawing.Size(32, 24)
        Me.chkFiltroMarcar.TabIndex = 30
        Me.chkFiltroMarcar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkFiltroMarcar, "Configurar filtro")
        '
        'cmdPlantilla
        '
        Me.cmdPlantilla.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlantilla.Image = CType(resources.GetObject("cmdPlantilla.Image"), System.Drawing.Image)
        Me.cmdPlantilla.Location = New System.Drawing.Point(0, 192)
        Me.cmdPlantilla.Name = "cmdPlantilla"
        Me.cmdPlantilla.Size = New System.Drawing.Size(32, 24)
        Me.cmdPlantilla.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.cmdPlantilla, "Cargar Esquema selvícola")
        '
        'chkOpciones
        '
        Me.chkOpciones.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOpciones.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.chkOpciones.ForeColor = System.Drawing.Color.Navy
        Me.chkOpciones.Image = CType(resources.GetObject("chkOpciones.Image"), System.Drawing.Image)
        Me.chkOpciones.Location = New System.Drawing.Point(0, 8)
        Me.chkOpciones.Name = "chkOpciones"
        Me.chkOpciones.Size = New System.Drawing.Size(32, 24)
        Me.chkOpciones.TabIndex = 28
        Me.chkOpciones.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkOpciones, "Opciones")
        '
        'chkGraph
        '
        Me.chkGraph.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkGraph.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.chkGraph.ForeColor = System.Drawing.Color.Navy
        Me.chkGraph.Image = CType(resources.GetObject("chkGraph.Image"), System.Drawing.Image)
        Me.chkGraph.Location = New System.Drawing.Point(0, 296)
        Me.chkGraph.Name = "chkGraph"
        Me.chkGraph.Size = New System.Drawing.Size(32, 24)
        Me.chkGraph.TabIndex = 25
        Me.chkGraph.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkGraph, "Gráfico")
        '
        'chkClara
        '
        Me.chkClara.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkClara.Font = New System.Drawing.Font("Arial", 10.25!, System.Drawing.FontStyle.Bold)
        Me.chkClara.ForeColor = System.Drawing.Color.Navy
        Me.chkClara.Image = CType(resources.GetObject("chkClara.Image"), System.Drawing.Image)
        Me.chkClara.Location = New System.Drawing.Point(0, 144)
        Me.chkClara.Name = "chkClara"
        Me.chkClara.Size = New System.Drawing.Size(32, 24)
        Me.chkClara.TabIndex = 22
        Me.chkClara.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.chkClara, "Claras")
        '
        'PanelFiltro
        '
        Me.PanelFiltro.Controls.Add(Me.cmdOkFiltrard)
        Me.PanelFiltro.Controls.Add(Me.NumericUpDown2)
        Me.PanelFiltro.Controls.Add(Me.Label5)
        Me.PanelFiltro.Controls.Add(Me.Label6)
        Me.PanelFiltro.Location = New System.Drawing.Point(224, 0)
        Me.PanelFiltro.Name = "PanelFiltro"
        Me.PanelFiltro.Size = New System.Drawing.Size(80, 168)
        Me.PanelFiltro.TabIndex = 31
        Me.PanelFiltro.Visible = False
        '
        'cmdOkFiltrard
        '
        Me.cmdOkFiltrard.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOkFiltrard.Location = New System.Drawing.Point(24, 124)
        Me.cmdOkFiltrard.Name = "cmdOkFiltrard"
        Me.cmdOkFiltrard.Size = New System.Drawing.Size(32, 24)
        Me.cmdOkFiltrard.TabIndex = 39
        Me.cmdOkFiltrard.Text = "OK"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumericUpDown2.Font = New System.Drawing.Font("Arial", 7.75!)
        Me.NumericUpDown2.Location = New System.Drawing.Point(24, 88)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.ReadOnly = True
        Me.NumericUpDown2.Size = New System.Drawing.Size(32, 19)
        Me.NumericUpDown2.TabIndex = 11
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown2.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 56)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Selecciona el intervalo de años a ejecutar en el filtrado:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Brown
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "FILTRO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelOpciones
        '
        Me.PanelOpciones.Controls.Add(Me.Label4)
        Me.PanelOpciones.Controls.Add(Me.Label3)
        Me.PanelOpciones.Location = New System.Drawing.Point(136, 0)
        Me.PanelOpciones.Name = "PanelOpciones"
        Me.PanelOpciones.Size = New System.Drawing.Size(80, 144)
        Me.PanelOpciones.TabIndex = 27
        Me.PanelOpciones.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 56)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Selecciona el nº  de años a simular  en la proyeccion multiple:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Brown
        Me.Label3.Font = New System.Drawing.Font("Arial", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "OPCIONES"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelClara
        '
        Me.PanelClara.Controls.Add(Me.Label2)
        Me.PanelClara.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelClara.Location = New System.Drawing.Point(32, 8)
        Me.PanelClara.Name = "PanelClara"
        Me.PanelClara.Size = New System.Drawing.Size(88, 456)
        Me.PanelClara.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Brown
        Me.Label2.Font = New System.Drawing.Font("Arial", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "CLARAS"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelgraph
        '
        Me.panelgraph.BackColor = System.Drawing.Color.White
        Me.panelgraph.Controls.Add(Me.CheckedListBox1)
        Me.panelgraph.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelgraph.Location = New System.Drawing.Point(72, 104)
        Me.panelgraph.Name = "panelgraph"
        Me.panelgraph.Size = New System.Drawing.Size(80, 144)
        Me.panelgraph.TabIndex = 26
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.BackColor = System.Drawing.Color.White
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.Font = New System.Drawing.Font("Arial", 7.75!)
        Me.CheckedListBox1.Items.AddRange(New Object() {"Ho", "N", "G", "V", "Vt", "Cc", "Cm"})
        Me.CheckedListBox1.Location = New System.Drawing.Point(8, 16)
        Me.CheckedListBox1.MultiColumn = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(64, 126)
        Me.CheckedListBox1.TabIndex = 24
        Me.CheckedListBox1.ThreeDCheckBoxes = True
        '
        'cmdGraph
        '
        Me.cmdGraph.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGraph.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGraph.Location = New System.Drawing.Point(8, 272)
        Me.cmdGraph.Name = "cmdGraph"
        Me.cmdGraph.Size = New System.Drawing.Size(32, 24)
        Me.cmdGraph.TabIndex = 23
        Me.cmdGraph.Text = "OK"
        Me.cmdGraph.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 17)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "00,0%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(63, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 17)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "00,0%"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbCS
        '
        Me.tbCS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbCS.BackColor = System.Drawing.Color.White
        Me.tbCS.LargeChange = 10
        Me.tbCS.Location = New System.Drawing.Point(24, 48)
        Me.tbCS.Maximum = 100
        Me.tbCS.Name = "tbCS"
        Me.tbCS.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbCS.Size = New System.Drawing.Size(45, 184)
        Me.tbCS.TabIndex = 37
        Me.tbCS.TabStop = False
        Me.tbCS.TickFrequency = 5
        Me.tbCS.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.tbCS, "Clara Sistemática")
        '
        'tbCB
        '
        Me.tbCB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCB.BackColor = System.Drawing.Color.White
        Me.tbCB.LargeChange = 10
        Me.tbCB.Location = New System.Drawing.Point(72, 48)
        Me.tbCB.Maximum = 100
        Me.tbCB.Name = "tbCB"
        Me.tbCB.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tbCB.Size = New System.Drawing.Size(45, 184)
        Me.tbCB.TabIndex = 36
        Me.tbCB.TabStop = False
        Me.tbCB.TickFrequency = 5
        Me.ToolTip1.SetToolTip(Me.tbCB, "Clara por lo bajo")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "cortas"
        Me.OpenFileDialog1.Filter = "Esquemas selvícolas|*.cortas"
        Me.OpenFileDialog1.Title = "Cargar esquema selvícola..."
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.Location = New System.Drawing.Point(24, 280)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(103, 28)
        Me.LinkLabel4.TabIndex = 45
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Clara a los 999 años"
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(32, 225)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(88, 39)
        Me.RadioButton1.TabIndex = 46
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Función de N"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(32, 352)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(114, 32)
        Me.LinkLabel5.TabIndex = 48
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Corta final a los 999 años"
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(32, 253)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(88, 19)
        Me.RadioButton2.TabIndex = 47
        Me.RadioButton2.Text = "Función de G"
        '
        'chkMortalidad
        '
        Me.chkMortalidad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMortalidad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMortalidad.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMortalidad.Location = New System.Drawing.Point(8, 128)
        Me.chkMortalidad.Name = "chkMortalidad"
        Me.chkMortalidad.Size = New System.Drawing.Size(150, 24)
        Me.chkMortalidad.TabIndex = 4
        Me.chkMortalidad.Text = "Considerar mortalidad"
        '
        'linkLabel3
        '
        Me.linkLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkLabel3.Location = New System.Drawing.Point(8, 84)
        Me.linkLabel3.Name = "linkLabel3"
        Me.linkLabel3.Size = New System.Drawing.Size(150, 16)
        Me.linkLabel3.TabIndex = 3
        Me.linkLabel3.TabStop = True
        Me.linkLabel3.Text = "Deshacer última proyección"
        '
        'linkLabel2
        '
        Me.linkLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkLabel2.Location = New System.Drawing.Point(8, 66)
        Me.linkLabel2.Name = "linkLabel2"
        Me.linkLabel2.Size = New System.Drawing.Size(150, 16)
        Me.linkLabel2.TabIndex = 2
        Me.linkLabel2.TabStop = True
        Me.linkLabel2.Text = "Proyectar cinco (5) años"
        '
        'linkLabel1
        '
        Me.linkLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkLabel1.Location = New System.Drawing.Point(8, 48)
        Me.linkLabel1.Name = "linkLabel1"
        Me.linkLabel1.Size = New System.Drawing.Size(118, 16)
        Me.linkLabel1.TabIndex = 1
        Me.linkLabel1.TabStop = True
        Me.linkLabel1.Text = "Proyectar un (1) año"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.DataGrid1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Rt1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(184, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(671, 656)
        Me.Panel1.TabIndex = 26
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(552, 624)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 24)
        Me.Button2.TabIndex = 42
        Me.Button2.Text = "Ver leyenda"
        '
        'Rt1
        '
        Me.Rt1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Rt1.BackColor = System.Drawing.SystemColors.Info
        Me.Rt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rt1.Location = New System.Drawing.Point(408, 0)
        Me.Rt1.Name = "Rt1"
        Me.Rt1.Size = New System.Drawing.Size(264, 608)
        Me.Rt1.TabIndex = 43
        Me.Rt1.Text = "RichTextBoxEx1"
        '
        'collapsiblePanelBar1
        '
        Me.collapsiblePanelBar1.AutoScroll = True
        Me.collapsiblePanelBar1.AutoScrollMargin = New System.Drawing.Size(8, 8)
        Me.collapsiblePanelBar1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.collapsiblePanelBar1.Border = 8
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel5)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel6)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel3)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel7)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel2)
        Me.collapsiblePanelBar1.Controls.Add(Me.CollapsiblePanel4)
        Me.collapsiblePanelBar1.Controls.Add(Me.collapsiblePanel1)
        Me.collapsiblePanelBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.collapsiblePanelBar1.Location = New System.Drawing.Point(1, 1)
        Me.collapsiblePanelBar1.Name = "collapsiblePanelBar1"
        Me.collapsiblePanelBar1.Size = New System.Drawing.Size(183, 656)
        Me.collapsiblePanelBar1.Spacing = 8
        Me.collapsiblePanelBar1.TabIndex = 4
        '
        'CollapsiblePanel5
        '
        Me.CollapsiblePanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel5.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel5.Controls.Add(Me.LinkLabel12)
        Me.CollapsiblePanel5.Controls.Add(Me.PictureBox7)
        Me.CollapsiblePanel5.Controls.Add(Me.LinkLabel7)
        Me.CollapsiblePanel5.Controls.Add(Me.chkFiltro)
        Me.CollapsiblePanel5.Controls.Add(Me.panelgraph)
        Me.CollapsiblePanel5.Controls.Add(Me.cmdGraph)
        Me.CollapsiblePanel5.Controls.Add(Me.PictureBox3)
        Me.CollapsiblePanel5.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel5.Image = Nothing
        Me.CollapsiblePanel5.Location = New System.Drawing.Point(8, 960)
        Me.CollapsiblePanel5.Name = "CollapsiblePanel5"
        Me.CollapsiblePanel5.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel5.Size = New System.Drawing.Size(150, 272)
        Me.CollapsiblePanel5.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel5.TabIndex = 7
        Me.CollapsiblePanel5.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.CollapsiblePanel5.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel5.TitleText = "Informes y gráficas"
        '
        'LinkLabel12
        '
        Me.LinkLabel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel12.Location = New System.Drawing.Point(56, 248)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Size = New System.Drawing.Size(120, 16)
        Me.LinkLabel12.TabIndex = 28
        Me.LinkLabel12.TabStop = True
        Me.LinkLabel12.Text = "Generar gráfica..."
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 120)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(64, 96)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 27
        Me.PictureBox7.TabStop = False
        '
        'LinkLabel7
        '
        Me.LinkLabel7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.Location = New System.Drawing.Point(56, 72)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(120, 16)
        Me.LinkLabel7.TabIndex = 1
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Generar informe..."
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 32)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(48, 64)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 22
        Me.PictureBox3.TabStop = False
        '
        'CollapsiblePanel6
        '
        Me.CollapsiblePanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel6.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel6.Controls.Add(Me.PictureBox2)
        Me.CollapsiblePanel6.Controls.Add(Me.LinkLabel8)
        Me.CollapsiblePanel6.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel6.Image = Nothing
        Me.CollapsiblePanel6.Location = New System.Drawing.Point(8, 848)
        Me.CollapsiblePanel6.Name = "CollapsiblePanel6"
        Me.CollapsiblePanel6.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel6.Size = New System.Drawing.Size(150, 104)
        Me.CollapsiblePanel6.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel6.TabIndex = 8
        Me.CollapsiblePanel6.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.CollapsiblePanel6.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel6.TitleText = "Desagregación"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(40, 32)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(56, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.Location = New System.Drawing.Point(8, 80)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(136, 16)
        Me.LinkLabel8.TabIndex = 1
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Obtener desagregación..."
        '
        'CollapsiblePanel3
        '
        Me.CollapsiblePanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel3.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel3.Controls.Add(Me.LinkLabel11)
        Me.CollapsiblePanel3.Controls.Add(Me.PictureBox5)
        Me.CollapsiblePanel3.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel3.Image = Nothing
        Me.CollapsiblePanel3.Location = New System.Drawing.Point(8, 736)
        Me.CollapsiblePanel3.Name = "CollapsiblePanel3"
        Me.CollapsiblePanel3.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel3.Size = New System.Drawing.Size(150, 104)
        Me.CollapsiblePanel3.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel3.TabIndex = 5
        Me.CollapsiblePanel3.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.CollapsiblePanel3.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel3.TitleText = "VAN y TIR"
        '
        'LinkLabel11
        '
        Me.LinkLabel11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel11.Location = New System.Drawing.Point(16, 80)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Size = New System.Drawing.Size(128, 16)
        Me.LinkLabel11.TabIndex = 1
        Me.LinkLabel11.TabStop = True
        Me.LinkLabel11.Text = "Calcular VAN y TIR ..."
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(48, 32)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(40, 32)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 22
        Me.PictureBox5.TabStop = False
        '
        'CollapsiblePanel7
        '
        Me.CollapsiblePanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel7.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel7.Controls.Add(Me.LinkLabel9)
        Me.CollapsiblePanel7.Controls.Add(Me.PictureBox4)
        Me.CollapsiblePanel7.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel7.Image = Nothing
        Me.CollapsiblePanel7.Location = New System.Drawing.Point(8, 608)
        Me.CollapsiblePanel7.Name = "CollapsiblePanel7"
        Me.CollapsiblePanel7.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel7.Size = New System.Drawing.Size(150, 120)
        Me.CollapsiblePanel7.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel7.TabIndex = 9
        Me.CollapsiblePanel7.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.CollapsiblePanel7.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel7.TitleText = "Clasific.  productos"
        '
        'LinkLabel9
        '
        Me.LinkLabel9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.Location = New System.Drawing.Point(8, 96)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(152, 16)
        Me.LinkLabel9.TabIndex = 2
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Clasificación de productos..."
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(24, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(96, 80)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'CollapsiblePanel2
        '
        Me.CollapsiblePanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel2.BackColor = System.Drawing.Color.White
        Me.CollapsiblePanel2.Controls.Add(Me.PictureBox11)
        Me.CollapsiblePanel2.Controls.Add(Me.PictureBox10)
        Me.CollapsiblePanel2.Controls.Add(Me.GroupBox1)
        Me.CollapsiblePanel2.Controls.Add(Me.LinkLabel5)
        Me.CollapsiblePanel2.Controls.Add(Me.LinkLabel6)
        Me.CollapsiblePanel2.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel2.Image = Nothing
        Me.CollapsiblePanel2.Location = New System.Drawing.Point(8, 184)
        Me.CollapsiblePanel2.Name = "CollapsiblePanel2"
        Me.CollapsiblePanel2.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel2.Size = New System.Drawing.Size(150, 416)
        Me.CollapsiblePanel2.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel2.TabIndex = 4
        Me.CollapsiblePanel2.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.CollapsiblePanel2.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel2.TitleText = "Cortas"
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(16, 386)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(13, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 52
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(16, 352)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(13, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 51
        Me.PictureBox10.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tbCS)
        Me.GroupBox1.Controls.Add(Me.tbCB)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.LinkLabel4)
        Me.GroupBox1.Controls.Add(Me.PictureBox9)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 312)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Peso de claras "
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(103, 110)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(12, 43)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 49
        Me.PictureBox6.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(8, 280)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(13, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 50
        Me.PictureBox9.TabStop = False
        '
        'LinkLabel6
        '
        Me.LinkLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel6.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel6.Location = New System.Drawing.Point(32, 384)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(114, 32)
        Me.LinkLabel6.TabIndex = 1
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Aplicar esquema selvícola"
        '
        'CollapsiblePanel4
        '
        Me.CollapsiblePanel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CollapsiblePanel4.BackColor = System.Drawing.Color.LightBlue
        Me.CollapsiblePanel4.Controls.Add(Me.LinkLabel10)
        Me.CollapsiblePanel4.Controls.Add(Me.chkMortalidad)
        Me.CollapsiblePanel4.Controls.Add(Me.linkLabel3)
        Me.CollapsiblePanel4.Controls.Add(Me.linkLabel2)
        Me.CollapsiblePanel4.Controls.Add(Me.linkLabel1)
        Me.CollapsiblePanel4.Controls.Add(Me.NumericUpDown1)
        Me.CollapsiblePanel4.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CollapsiblePanel4.Image = CType(resources.GetObject("CollapsiblePanel4.Image"), System.Drawing.Image)
        Me.CollapsiblePanel4.Location = New System.Drawing.Point(8, 24)
        Me.CollapsiblePanel4.Name = "CollapsiblePanel4"
        Me.CollapsiblePanel4.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.CollapsiblePanel4.Size = New System.Drawing.Size(150, 152)
        Me.CollapsiblePanel4.StartColour = System.Drawing.Color.White
        Me.CollapsiblePanel4.TabIndex = 6
        Me.CollapsiblePanel4.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.CollapsiblePanel4.TitleFontColour = System.Drawing.Color.Navy
        Me.CollapsiblePanel4.TitleText = "Simulación"
        '
        'LinkLabel10
        '
        Me.LinkLabel10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel10.Location = New System.Drawing.Point(8, 102)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Size = New System.Drawing.Size(128, 23)
        Me.LinkLabel10.TabIndex = 12
        Me.LinkLabel10.TabStop = True
        Me.LinkLabel10.Text = "Borrar simulación"
        '
        'collapsiblePanel1
        '
        Me.collapsiblePanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.collapsiblePanel1.BackColor = System.Drawing.Color.LightBlue
        Me.collapsiblePanel1.EndColour = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.collapsiblePanel1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.collapsiblePanel1.Image = Nothing
        Me.collapsiblePanel1.Location = New System.Drawing.Point(8, 8)
        Me.collapsiblePanel1.Name = "collapsiblePanel1"
        Me.collapsiblePanel1.PanelState = Salamander.Windows.Forms.PanelState.Expanded
        Me.collapsiblePanel1.Size = New System.Drawing.Size(150, 8)
        Me.collapsiblePanel1.StartColour = System.Drawing.Color.White
        Me.collapsiblePanel1.TabIndex = 3
        Me.collapsiblePanel1.TitleFont = CType(New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.collapsiblePanel1.TitleFontColour = System.Drawing.Color.Navy
        Me.collapsiblePanel1.TitleText = "Simulación"
        Me.collapsiblePanel1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(0, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(152, 120)
        Me.Panel2.TabIndex = 24
        Me.Panel2.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(48, 8)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(56, 48)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 25
        Me.PictureBox8.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 32)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Esta operación puede durar varios segundos."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 32)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Procesando..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(48, 48)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmEvolucion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(4, 11)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(856, 658)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.collapsiblePanelBar1)
        Me.DockPadding.Bottom = 1
        Me.DockPadding.Left = 1
        Me.DockPadding.Right = 1
        Me.DockPadding.Top = 1
        Me.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEvolucion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simulador"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelFiltro.ResumeLayout(False)
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOpciones.ResumeLayout(False)
        Me.PanelClara.ResumeLayout(False)
        Me.panelgraph.ResumeLayout(False)
        CType(Me.tbCS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbCB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.collapsiblePanelBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.collapsiblePanelBar1.ResumeLayout(False)
        Me.CollapsiblePanel5.ResumeLayout(False)
        Me.CollapsiblePanel6.ResumeLayout(False)
        Me.CollapsiblePanel3.ResumeLayout(False)
        Me.CollapsiblePanel7.ResumeLayout(False)
        Me.CollapsiblePanel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.CollapsiblePanel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class
