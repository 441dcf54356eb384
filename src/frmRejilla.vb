''' <summary>
''' Shows one DataSet table in a grid. Set_Ds and Set_Tabla must be called before Load, which binds
''' the grid and its style by that table name. Closing unbinds the grid.
''' </summary>
Public Class frmRejilla
    Private Ds As DataSet
    Private Tabla As String

    Sub Set_Ds(ByRef DsTemporal As DataSet)
        Ds = DsTemporal
    End Sub

    Sub Set_Tabla(ByRef TablaTemporal As String)
        Tabla = TablaTemporal
    End Sub

    Private Sub frmRejilla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGrid1.DataSource = Ds.Tables(Tabla)
        DataGridTableStyle1.MappingName = Tabla
    End Sub

    Private Sub frmRejilla_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        DataGrid1.DataSource = Nothing
    End Sub
End Class
