Partial Class frmPlantillas2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents cboCondicion As System.Windows.Forms.ComboBox
    Friend WithEvents cboVariable As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtO As System.Windows.Forms.RadioButton
    Friend WithEvents rbtY As System.Windows.Forms.RadioButton
    Friend WithEvents lstCondicion As System.Windows.Forms.ListBox
    Friend WithEvents cmdSaca As System.Windows.Forms.Button
    Friend WithEvents cmdMete As System.Windows.Forms.Button

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtValor = New System.Windows.Forms.TextBox
        Me.cboCondicion = New System.Windows.Forms.ComboBox
        Me.cboVariable = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbtO = New System.Windows.Forms.RadioButton
        Me.rbtY = New System.Windows.Forms.RadioButton
        Me.lstCondicion = New System.Windows.Forms.ListBox
        Me.cmdSaca = New System.Windows.Forms.Button
        Me.cmdMete = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(88, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Condición:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Variable:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(160, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Valor:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(160, 32)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(56, 20)
        Me.txtValor.TabIndex = 19
        Me.txtValor.Text = "0"
        '
        'cboCondicion
        '
        Me.cboCondicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondicion.Items.AddRange(New Object() {"=", ">", "<", ">=", "<="})
        Me.cboCondicion.Location = New System.Drawing.Point(88, 32)
        Me.cboCondicion.Name = "cboCondicion"
        Me.cboCondicion.Size = New System.Drawing.Size(56, 21)
        Me.cboCondicion.TabIndex = 18
        '
        'cboVariable
        '
        Me.cboVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVariable.Items.AddRange(New Object() {"t", "N", "Ho", "IH", "Dg", "G", "V", "ttuc", "IS"})
        Me.cboVariable.Location = New System.Drawing.Point(16, 32)
        Me.cboVariable.Name = "cboVariable"
        Me.cboVariable.Size = New System.Drawing.Size(56, 21)
        Me.cboVariable.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(232, 176)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 24)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Cerrar"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtO)
        Me.GroupBox2.Controls.Add(Me.rbtY)
        Me.GroupBox2.Controls.Add(Me.lstCondicion)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 136)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Restricciones"
        '
        'rbtO
        '
        Me.rbtO.Location = New System.Drawing.Point(152, 72)
        Me.rbtO.Name = "rbtO"
        Me.rbtO.Size = New System.Drawing.Size(32, 16)
        Me.rbtO.TabIndex = 26
        Me.rbtO.Text = "O"
        '
        'rbtY
        '
        Me.rbtY.Checked = True
        Me.rbtY.Location = New System.Drawing.Point(152, 48)
        Me.rbtY.Name = "rbtY"
        Me.rbtY.Size = New System.Drawing.Size(32, 16)
        Me.rbtY.TabIndex = 25
        Me.rbtY.TabStop = True
        Me.rbtY.Text = "Y"
        '
        'lstCondicion
        '
        Me.lstCondicion.Location = New System.Drawing.Point(16, 24)
        Me.lstCondicion.Name = "lstCondicion"
        Me.lstCondicion.Size = New System.Drawing.Size(120, 95)
        Me.lstCondicion.TabIndex = 6
        '
        'cmdSaca
        '
        Me.cmdSaca.Location = New System.Drawing.Point(232, 72)
        Me.cmdSaca.Name = "cmdSaca"
        Me.cmdSaca.Size = New System.Drawing.Size(72, 24)
        Me.cmdSaca.TabIndex = 11
        Me.cmdSaca.Text = "Eliminar"
        '
        'cmdMete
        '
        Me.cmdMete.Location = New System.Drawing.Point(232, 32)
        Me.cmdMete.Name = "cmdMete"
        Me.cmdMete.Size = New System.Drawing.Size(72, 24)
        Me.cmdMete.TabIndex = 10
        Me.cmdMete.Text = "Añadir"
        '
        'frmPlantillas2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(314, 218)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtValor)
        Me.Controls.Add(Me.cboCondicion)
        Me.Controls.Add(Me.cboVariable)
        Me.Controls.Add(Me.cmdMete)
        Me.Controls.Add(Me.cmdSaca)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPlantillas2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restricciones"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
