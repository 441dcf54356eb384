''' <summary>
''' The typed DataSet of Dataset1.xsd, with the two tables that frmVAN binds its grids to.
''' </summary>
Public Class Dataset1
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        Me.ReadXmlSchema(AppPath(True) & "Dataset1.xsd")
    End Sub

    Public ReadOnly Property gastos_ingresos() As DataTable
        Get
            Return Me.Tables("gastos_ingresos")
        End Get
    End Property

    Public ReadOnly Property ingresos_madereros() As DataTable
        Get
            Return Me.Tables("ingresos_madereros")
        End Get
    End Property

End Class
