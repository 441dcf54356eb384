Partial Class frmInformes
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

    Friend WithEvents Rt1 As RichTextBoxEx

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Rt1 = New RTBExVB.RichTextBoxEx
        Me.SuspendLayout()
        '
        'Rt1
        '
        Me.Rt1.BackColor = System.Drawing.Color.White
        Me.Rt1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Rt1.Location = New System.Drawing.Point(0, 0)
        Me.Rt1.Name = "Rt1"
        Me.Rt1.ReadOnly = True
        Me.Rt1.Size = New System.Drawing.Size(640, 480)
        Me.Rt1.TabIndex = 0
        Me.Rt1.Text = ""
        Me.Rt1.WordWrap = False
        '
        'frmInformes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Rt1)
        Me.Name = "frmInformes"
        Me.Text = "Informe"
        Me.ResumeLayout(False)

    End Sub

End Class
