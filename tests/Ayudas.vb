Imports System.Reflection

' The forms under test share Mono's one Windows Forms driver, so test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Reaches the forms' private handlers and fields, as the designer's Handles clauses do.</summary>
Module Ayudas

    Private Const Todos As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Function Llama(ByVal objeto As Object, ByVal nombre As String, ByVal ParamArray args() As Object) As Object
        Return objeto.GetType().GetMethod(nombre, Todos).Invoke(objeto, args)
    End Function

    Function Campo(ByVal objeto As Object, ByVal nombre As String) As Object
        Return objeto.GetType().GetField(nombre, Todos).GetValue(objeto)
    End Function

    ''' <summary>A project DataSet read through Evolucion.xsd; with plantilla, holding the template's stand.</summary>
    Function LeeProyecto(Optional ByVal plantilla As Boolean = False) As DataSet
        Dim ds As New DataSet
        ds.ReadXmlSchema(AppPath(True) & "Evolucion.xsd")
        If plantilla Then ds.ReadXml(AppPath(True) & "nuevo.xmlsys")
        Return ds
    End Function

End Module
