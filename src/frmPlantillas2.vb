''' <summary>
''' Lets the user build a list of numeric filter conditions and returns them joined into one string.
''' The caller sets Condiciones before showing the form. Load splits that string back into the list
''' and sets the AND/OR choice. Button1 rejoins the list with the chosen word and closes the form.
''' </summary>
Public Class frmPlantillas2

#Region "----- Código agregado -----"
    Public Condiciones As String = ""

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim I As Byte
        Condiciones = ""
        If lstCondicion.Items.Count > 0 Then
            For I = 0 To lstCondicion.Items.Count - 1
                ' With items "Edad > 30" and "S = 1" and rbtY checked, this gives "Edad > 30 AND S
                ' = 1".
                If I = 0 Then
                    Condiciones = lstCondicion.Items.Item(I)
                Else
                    Condiciones += IIf(rbtY.Checked = True, " AND ", " OR ") & lstCondicion.Items.Item(I)
                End If
            Next
        End If
        Me.Close()
    End Sub

    Private Sub cmdMete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMete.Click
        Dim Condicion As String
        ' The value goes into the text unquoted, so it must be numeric; it is written as the
        ' filter reads numbers, with a point for decimals and no group separators.
        If cboVariable.Text = "" Or cboCondicion.Text = "" Or Not IsNumeric(txtValor.Text) Then
            MsgBox("Condición no definida", MsgBoxStyle.Critical, "Error de definición")
            Exit Sub
        End If

        Dim Variable As String = cboVariable.Text
        ' The combo entries "t" and "IS" are written into the condition as "Edad" and "S".
        If Variable = "t" Then Variable = "Edad"
        If Variable = "IS" Then Variable = "S"
        ' The value "30" with operator ">" on Edad gives "Edad > 30".
        Condicion = Variable + " " + cboCondicion.Text + " " + CDbl(txtValor.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        If Condicion.Length > 0 Then lstCondicion.Items.Add(Condicion)
    End Sub

    Private Sub cmdSaca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaca.Click
        If lstCondicion.SelectedIndex >= 0 Then lstCondicion.Items.Remove(lstCondicion.SelectedItem)
    End Sub

    Private Sub frmPlantillas2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RellenaCondiciones()
    End Sub

    Private Sub RellenaCondiciones()
        Dim Palabras1() As String
        Dim Palabras2() As String
        Dim I As Byte
        lstCondicion.Items.Clear()
        If Condiciones = "" Then Exit Sub
        ' A single condition gives one piece in both splits, so it defaults to AND. "A > 1 OR B <
        ' 2" gives two OR pieces, so OR is chosen.
        Palabras1 = Split(Condiciones, " AND ")
        Palabras2 = Split(Condiciones, " OR ")
        If UBound(Palabras2) > UBound(Palabras1) Then
            Palabras1 = Palabras2
            rbtO.Checked = True
        Else
            rbtY.Checked = True
        End If
        For I = 0 To UBound(Palabras1)
            lstCondicion.Items.Add(Palabras1(I))
        Next
    End Sub
#End Region

End Class
