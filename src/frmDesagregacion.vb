''' <summary>
''' Diameter classes of one simulated year. dataDs, coge_Modelo and Coge_Id are called before
''' the form is shown.
''' </summary>
Public Class frmDesagregacion

    ''' <summary>
    ''' Ds is Nothing until dataDs runs, and Coge_Id reads Ds.Tables, so dataDs must be called
    ''' first.
    ''' </summary>
    Dim Ds As DataSet
    ''' <summary>
    ''' modelo is only passed on, as text, to BuildReportCD when a report opens.
    ''' </summary>
    Dim modelo As Int16
    Dim dvDesagregacion As New DataView

    Public Sub dataDs(ByRef DsTemporal As DataSet)
        Ds = DsTemporal
    End Sub

    Public Sub coge_Modelo(ByVal tmodelo As Int16)
        modelo = tmodelo
    End Sub

    Public Sub Coge_Id(ByVal Id_Evolucion As Integer)
        dvDesagregacion.Table = Ds.Tables("Desagregacion")
        ' The filter is built by concatenation, so the view keeps only the diameter classes of the
        ' given evolution row, listed by ascending CD.
        dvDesagregacion.RowFilter = "Id_Evolucion = " & Id_Evolucion
        dvDesagregacion.Sort = "CD"
        ' The grid cannot add or remove diameter classes through this view.
        dvDesagregacion.AllowNew = False
        dvDesagregacion.AllowDelete = False
        DataGrid1.DataSource = dvDesagregacion
    End Sub

    ''' <summary>Opens report tipo (1 distribution, 2 biomass, 3 carbon) of BuildReportCD.</summary>
    Private Sub AbrirInforme(ByVal tipo As Short)
        Dim frmInf As New frmInformes
        ' The last argument is the caption after its first colon and the following space:
        ' "DISTRIBUCIÓN DIAMÉTRICA: Pino (t = 40)" gives "Pino (t = 40)"; with no colon, InStr
        ' gives 0 and only the first character is dropped.
        frmInf.CargaRTF(BuildReportCD(tipo, dvDesagregacion, CStr(modelo), Mid(Text, InStr(Text, ":") + 2)))
        frmInf.Text = "Informe - " & Text
        ' The report opens as another child of this form's MDI parent.
        frmInf.MdiParent = Me.MdiParent
        frmInf.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        AbrirInforme(1)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        AbrirInforme(2)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        AbrirInforme(3)
    End Sub

End Class
