''' <summary>
''' Report window: shows the RTF document that a Module2 Build* function returns.
''' </summary>
Public Class frmInformes

    Public Sub CargaRTF(ByVal rtf As String)
        Rt1.Rtf = rtf
    End Sub

End Class
