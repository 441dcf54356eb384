''' <summary>
''' Start and about dialog. FrmPrincipal reads Nuevo and Abrir after it closes.
''' </summary>
Public Class frmAcercaDe

    Public Nuevo As Boolean
    Public Abrir As Boolean

    Private Sub frmAcercaDe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitulo.Text = GetTitle()
        lblVersion.Text = "Versión " & GetVersion()
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        Nuevo = True
        Me.Close()
    End Sub

    Private Sub cmdAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbrir.Click
        Abrir = True
        Me.Close()
    End Sub

End Class
