Partial Public Class frmEvolucion
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Declared WithEvents so handler methods can attach through Handles clauses. Dropping
    ''' WithEvents from a field makes any Handles clause naming it fail to compile.
    ''' </summary>
    Friend WithEvents chkGraph As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Radio buttons that share a parent container are mutually exclusive. Moving one of these into
    ''' another panel or group box changes which options exclude each other.
    ''' </summary>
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
    ''' <summary>
    ''' This column type belongs to the older DataGrid table styles, not to DataGridView. It cannot
    ''' be added to a DataGridView's columns.
    ''' </summary>
    Friend WithEvents DataGridTextBoxColumn16 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkMortalidad As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' These three link labels are Private, unlike the Friend fields around them. Only code inside
    ''' frmEvolucion can reach them, not other types in the assembly.
    ''' </summary>
    Private WithEvents linkLabel3 As System.Windows.Forms.LinkLabel
    Private WithEvents linkLabel2 As System.Windows.Forms.LinkLabel
    Private WithEvents linkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' These panel types come from the Salamander.Windows.Forms library. The form will not compile
    ''' or load without a reference to it.
    ''' </summary>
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
End Class
