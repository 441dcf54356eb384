Partial Public Class frmEvolucion
    Inherits System.Windows.Forms.Form

    Dim dvEvolucion As New DataView
    Dim dvOrigen As DataView
    Dim Nombre As String
    Dim Id As Int16
    Dim Ds As DataSet
    Dim modelo As Int16

    Public Sub dataDs(ByRef DsTemporal As DataSet)
        Ds = DsTemporal
    End Sub

    Public Sub dataV(ByRef dvTemporal As DataView)
        dvOrigen = dvTemporal
    End Sub

    ''' <summary>
    ''' dataDs and dataV must be called first. dvOrigen(0) must supply Id_Rodal, Nombre_Rodal,
    ''' modelo, Ho, Edad, N, G and S.
    ''' </summary>
    Private Sub frmEvolucion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Rt1.LoadFile(AppPath(True) & "leyenda2.rtf")

        CollapsiblePanel4.Controls.Add(Me.Panel2)
        Me.Panel2.BringToFront()

        collapsiblePanel1.PanelState = Salamander.Windows.Forms.PanelState.Collapsed
        CollapsiblePanel5.PanelState = Salamander.Windows.Forms.PanelState.Collapsed
        CollapsiblePanel6.PanelState = Salamander.Windows.Forms.PanelState.Collapsed
        CollapsiblePanel2.PanelState = Salamander.Windows.Forms.PanelState.Collapsed
        CollapsiblePanel3.PanelState = Salamander.Windows.Forms.PanelState.Collapsed

        CollapsiblePanel7.PanelState = Salamander.Windows.Forms.PanelState.Collapsed
        collapsiblePanel1.PanelState = Salamander.Windows.Forms.PanelState.Expanded

        ' Removes by position, so changing the panel order in the bar changes which panel goes.
        Me.collapsiblePanelBar1.Controls.RemoveAt(6) ' Segunda desagregación


        dvEvolucion.Table = Ds.Tables("Evolucion")


        dvEvolucion.RowFilter = "Id_rodal = " & dvOrigen(0)("Id_Rodal")
        dvEvolucion.AllowDelete = False
        Nombre = CStr(dvOrigen(0)("Nombre_Rodal"))
        Id = dvOrigen(0)("Id_Rodal")
        modelo = dvOrigen(0)("modelo")

        DataGrid1.DataSource = dvEvolucion


        ' Answering No keeps the old rows, and projection continues from their last row.
        If Me.dvEvolucion.Count > 0 Then
            If MessageBox.Show("Ya existe una simulación anterior para [" & dvOrigen(0)("Nombre_Rodal") & "] ¿Desea eliminarla y comenzar una simulación nueva?", "Existencia de simulación anterior", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                dvEvolucion.AllowDelete = True
                ' A deleted row drops out of the view, so taking item 0 each time empties it.
                While Me.dvEvolucion.Count > 0
                    dvEvolucion.Item(0).Delete()
                End While
                dvEvolucion.AllowDelete = False
                AñadirPrimeraFila()
            End If
        Else
            AñadirPrimeraFila()
        End If

        ' Thinning and final felling act on the last row, so the labels show its age.
        LinkLabel4.Text = "Clara a los " & dvEvolucion.Item(dvEvolucion.Count - 1)("Edad") & " años"
        LinkLabel5.Text = "Corta final a los " & dvEvolucion.Item(dvEvolucion.Count - 1)("Edad") & " años"

        DataGrid1.Select(dvEvolucion.Count - 1)
        DataGrid1.CurrentRowIndex = dvEvolucion.Count - 1

    End Sub

    Private Sub AñadirPrimeraFila()

        Dim nuevafila As DataRow
        nuevafila = Ds.Tables("Evolucion").NewRow
        nuevafila("Id_Rodal") = dvOrigen(0)("Id_Rodal")
        nuevafila("Ho") = dvOrigen(0)("Ho")
        nuevafila("Edad") = dvOrigen(0)("Edad")
        nuevafila("N") = dvOrigen(0)("N")
        nuevafila("G") = Math.Round(dvOrigen(0)("G"), 3)
        nuevafila("S") = dvOrigen(0)("S")
        ' Example: Ho 20 and N 1600 give 10000 / (20 * 40) = 12.5.
        nuevafila("IH") = 10000 / (nuevafila("Ho") * nuevafila("N") ^ 0.5)
        ' Example: G 31.416 and N 1000 give sqrt(0.04) * 100 = 20.
        nuevafila("Dg") = Math.Round(((nuevafila("G") * 4 / (nuevafila("N") * Math.PI)) ^ 0.5) * 100, 3)
        nuevafila("filtro") = True
        ' Adding 900 keeps ttuc above 900 for any positive age, which NuevaFila reads as "no
        ' thinning yet". RealizaClara resets it to 0.
        nuevafila("ttuc") = nuevafila("Edad") + 900
        Ds.Tables("Evolucion").Rows.Add(nuevafila)
        hacer_desagregacion(0)

    End Sub

    Private Sub NuevaFila()

        chkFiltro.Checked = False
        'Añade una fila nueva con el resultado de la simulación de un año.
        Dim IHi, Nc, Ncl, Ncim As Single
        Dim TTuc, ti As Integer
        Dim Hoi As Single
        Dim filano As Int16
        Dim Gci, Si As Single
        filano = dvEvolucion.Count - 1

        ' The next year grows from the previous row's remaining trees and basal area, so a row
        ' with none left stops the projection. Not (x > 0) also stops on NaN.
        If (Not (dvEvolucion.Item(filano)("Ndc") > 0)) Or (Not (dvEvolucion.Item(filano)("Gdc") > 0)) Then Exit Sub


        ti = dvEvolucion.Item(filano)("Edad")
        Si = dvEvolucion.Item(filano)("S")
        Ncl = dvEvolucion.Item(filano)("Ndc")
        IHi = dvEvolucion.Item(filano)("IH")
        TTuc = dvEvolucion.Item(filano)("ttuc")

        Hoi = dvEvolucion.Item(filano)("Ho")
        Gci = dvEvolucion.Item(filano)("Gdc")
        Dim nuevafila As DataRow

        nuevafila = Ds.Tables("Evolucion").NewRow
        nuevafila("Id_Rodal") = Id


        ' tenemos que calcularlo en base a sí mismo.

        nuevafila("Ho") = Hod(modelo, 0, ti + 1, Si, 0)


        nuevafila("Edad") = ti + 1
        ' Mortality starts from Ndc, the count left after any cut on the previous row, not from N.
        nuevafila("N") = Mortalidade(modelo, Ncl, ti, ti + 1, Si, IHi, chkMortalidad.Checked, TTuc)
        nuevafila("S") = Si


        ' Ncim first holds the new N for IH. It is then reused for the trees removed at the last
        ' thinning, or 0 if there was none.
        Ncim = nuevafila("N")
        'Hoi*(1/(NciM))^-0,5
        nuevafila("IH") = 10000 / (Hoi * (Ncim ^ 0.5))
        ' Mortalidade has already read the checkbox above, so clearing it here affects only later
        ' years.
        If TTuc < 900 Then chkMortalidad.Checked = False

        If TTuc > 900 Then
            Ncim = 0
            Nc = 1
        Else
            ' ttuc is set to 0 on a thinned row and grows by 1 each year, so filano - TTuc points
            ' back to that row. Example: thinning at row 5, filano 8, ttuc 3, and 8 - 3 = 5.
            Ncim = dvEvolucion.Item(filano - TTuc)("Ne")
            Nc = dvEvolucion.Item(filano - TTuc)("Ndc")
            If Nc = 0 Then Nc = 0.0001
        End If
        nuevafila("G") = Gp(modelo, ti + 1, Gci, Hoi, nuevafila("Ho"), Ncl, nuevafila("N"), Ncim, TTuc, Ncl)


        nuevafila("Dg") = ((nuevafila("G") * 4 / (nuevafila("N") * Math.PI)) ^ 0.5) * 100

        nuevafila("ttuc") = dvEvolucion.Item(filano)("ttuc") + 1
        Ds.Tables("Evolucion").Rows.Add(nuevafila)

        hacer_desagregacion(filano + 1)
        DataGrid1.Select(dvEvolucion.Count - 1)
        DataGrid1.CurrentRowIndex = dvEvolucion.Count - 1
        LinkLabel4.Text = "Clara a los " & nuevafila("Edad") & " años"
        LinkLabel5.Text = "Corta final a los " & dvEvolucion.Item(dvEvolucion.Count - 1)("Edad") & " años"
    End Sub

    ''' <summary>
    ''' Spreads row filano's N over classes 0 to 120. filadesag holds the fraction of trees in each
    ''' class. Any error only shows a message, and rows already added stay.
    ''' </summary>
    Private Sub hacer_desagregacion(ByVal filano As Int16)

        'Crea una fila nueva para la desagregación
        Dim filadesag(120) As Single
        Try

            Desagregacion(modelo, dvEvolucion.Item(filano)("Ho"), dvEvolucion.Item(filano)("Dg"), dvEvolucion.Item(filano)("Edad"), dvEvolucion.Item(filano)("N"), filadesag, dvEvolucion.Item(filano)("G"))
            Dim IdEvolucion As String
            Dim fila As DataRow
            Dim Npies As Single
            Dim Edad As Int16
            IdEvolucion = dvEvolucion.Item(filano)("Id_Evolucion")
            Npies = dvEvolucion.Item(filano)("N")
            Edad = dvEvolucion.Item(filano)("Edad")
            Dim n As Int16
            For n = 0 To 120
                ' Rounding to 3 decimals skips classes holding fewer than 0.0005 trees.
                If Math.Round(filadesag(n) * dvEvolucion.Item(filano)("N"), 3) > 0 Then
                    fila = Ds.Tables("Desagregacion").NewRow
                    fila("Id_Evolucion") = IdEvolucion
                    fila("N") = filadesag(n) * Npies
                    ' Class n is labelled by its midpoint, e.g. index 12 gives CD 12.5.
                    fila("CD") = n + 0.5
                    fila("Ne") = 0
                    fila("Id_Rodal") = Id
                    fila("Edad") = Edad
                    fila("Vu") = 1
                    Ds.Tables("Desagregacion").Rows.Add(fila)
                End If
            Next
            CubicaPreviDesagregacion()
            DataGrid1.Refresh()
        Catch
            MsgBox("Los datos iniciales han provocado un error. Corriga esos datos y continue.", MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub Cmd5NuevasFilas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Cursor = Cursors.WaitCursor
        Dim n As Int16
        ' The text is converted to a number; 0 adds no rows.
        For n = 1 To NumericUpDown1.Text
            NuevaFila()
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdNuevaFila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Cursor = Cursors.WaitCursor
        NuevaFila()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Marks every tree, volume and product of the last row as removed and leaves none standing.
    ''' </summary>
    Private Sub CortaFInal()
        Dim filano As Int16
        filano = dvEvolucion.Count - 1

        Dim dvdesagregacion As New DataView
        Try
            dvdesagregacion.Table = Ds.Tables("Desagregacion")
            dvdesagregacion.RowFilter = "Id_Evolucion = " & dvEvolucion.Item(filano)("Id_Evolucion")
            Dim drv As DataRowView
            For Each drv In dvdesagregacion
                drv("Ne") = drv("N")
            Next

            dvEvolucion.Item(filano)("Ne") = dvEvolucion.Item(filano)("N")
            dvEvolucion.Item(filano)("Ge") = dvEvolucion.Item(filano)("G")

            dvEvolucion.Item(filano)("Vdc") = 0
            dvEvolucion.Item(filano)("Ve") = dvEvolucion.Item(filano)("V")

            dvEvolucion.Item(filano)("Pe") = dvEvolucion.Item(filano)("P")
            dvEvolucion.Item(filano)("Pdc") = 0

            dvEvolucion.Item(filano)("Ce") = dvEvolucion.Item(filano)("C")
            dvEvolucion.Item(filano)("Cdc") = 0

            ' Commits the edit so the view and grid show the new values.
            dvEvolucion.Item(filano).EndEdit()
            'Haciendo un refresh con los checkbox funciona bien
            'quitando todos los refresh o poniendo algún datagrid1.current.cell = ... y es necesario 
            'si se pone un msgbox arriba entonces si es necesario ponerlo.
            DataGrid1.Refresh()
            DataGrid1.Refresh()


        Catch exc As Exception
            Cursor = Cursors.Default
            MessageBox.Show(exc.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub RealizaClara(ByVal sCS As Single, ByVal sCB As Single, ByVal QuitarN As Boolean)

        'Escenario de base: lo rehacemos desde cero en cada Nueva Clara
        Dim filano As Int16

        Dim dvdesagregacion As DataView
        Try

            Dim Ncb As Single
            'copiamos N a Nclara
            Dim drv As DataRowView

            Dim Nsuma, Gsuma, Ncara, Ncfinal, Nestar, Nac As Single
            Dim Gestar, Gcara, resi, difi As Single
            Dim Vsuma, Vdcsuma, Psuma, Csuma, Pesuma, Cesuma As Single

            Dim cont As Single

            'empezamos el proceso
            filano = dvEvolucion.Count - 1

            dvdesagregacion = New DataView
            Ncara = 0
            Nsuma = 0
            Gcara = 0
            cont = 0

            dvdesagregacion.Table = Ds.Tables("Desagregacion")
            dvdesagregacion.RowFilter = "Id_Evolucion = " & dvEvolucion.Item(filano)("Id_Evolucion")
            'Ahora vamos a calcular los valores actuales y si realizamos clara
            For Each drv In dvdesagregacion
                ' The uniform part: each class loses sCS percent, e.g. 40 trees at sCS 25 gives Ne
                ' 10.
                drv("Ne") = drv("N") * (sCS / 100)
            Next

            For Each drv In dvdesagregacion
                Nsuma = Nsuma + drv("N")
                Ncara = Ncara + (drv("N") - drv("Ne"))
                Gcara = Gcara + (drv("G") - drv("Ge"))
                cont = cont + 1
            Next

            ' Restates sCB, a percentage of all trees, as a percentage of the trees left after the
            ' uniform part. Example: Nsuma 1000, sCS 20, sCB 10 gives 100*1000*0.1/800 = 12.5. If
            ' sCS is 100 the divisor is zero; a positive sCB then becomes infinite and the 99.5
            ' test sends the stand to CortaFInal.
            sCB = 100 * Nsuma * (sCB / 100) / (Nsuma - Nsuma * (sCS / 100))
            ' Continuing the example: 12.5% of Ncara 800 is 100 trees, i.e. the 10% of 1000 asked
            ' for.
            Ncb = sCB * Ncara / 100

            'ahora hay que ver si se quitan más
            Nestar = 0

            Gestar = 0


            ' cmdClara always passes True, so it skips this search.
            If QuitarN = False Then
                'hay que quitar más, tenemos que ver cuantos
                Dim rooti() As Single
                Dim errorit, errorib, errorixi As Single
                Dim Nai, Nbi, errorfi As Single
                Dim i As Int16


                ' Indices 0 to 101, so rooti(i) stays in range when the loop runs all 100 steps
                ' and i ends at 101.
                ReDim rooti(101)
                'ok, b, dejamos la primera desagregación como estaba y si añadimos más min quedaba.
                'como máximo, sin quitar mas min que agoten la siguiente desagregación
                'tendría que ser sin quitar na-Nac

                Nbi = (Nsuma - Nsuma * (sCS / 100))
                Nai = Ncb

                rooti(0) = Nai

                ' Halves the interval between Nai and Nbi until the midpoint moves by less than
                ' 0.01 trees, for at most 100 steps.
                For i = 1 To 100
                    'hacer la bisección hasta una centésima
                    'calculamos el error máximo de la diferencia entre las raices. 
                    rooti(i) = (Nai + Nbi) / 2
                    errorixi = rooti(i) - rooti(i - 1)
                    If Math.Abs(errorixi) < 0.01 Then
                        Exit For
                    End If

                    'calcular la f(x) de ri, position y ra
                    errorib = IterarNsi(dvdesagregacion, sCB, Ncara, rooti(i), Gcara)
                    errorit = IterarNsi(dvdesagregacion, sCB, Ncara, Nbi, Gcara)
                    errorfi = IterarNsi(dvdesagregacion, sCB, Ncara, Nai, Gcara)


                    'mirar el signo de f(x)
                    If errorib * errorit < 0 Then
                        'si hay cambio de esto, entonces la aciimos, porque la raiz está entre ra y rb
                        'entonces rb=ri
                        Nai = rooti(i)
                    ElseIf errorfi * errorib < 0 Then
                        'si hay cambio de esto, entonces la bajamos porque la raiz está entre ra y ri
                        'entonces ra=ri
                        Nbi = rooti(i)
                    Else
                        'no cambia de signo hay problemas. Si llega aquí tenemos un problema.

                        rooti(i) = (Nsuma - Nsuma * (sCS / 100))
                        'sI ESTA AL MISMO LADO, NO SE PUEDE CALCULAR ESTO. OK, PERO ENTONCES NO LO CALCULAMOS, ES UNA SIMULACION FASTIDIADA
                        Exit For
                    End If
                Next

                Ncb = rooti(i)
                sCB = 100 * Ncb / Ncara

            End If

            'si es un cuarentón hasta el máximo está medio cuarento.
            If sCB > 99.5 Then
                CortaFInal()
                Exit Sub
            End If


            Ncfinal = 0
            difi = 0
            Nac = 0
            For Each drv In dvdesagregacion
                Nac = drv("Ne")
                'Difi = diferencia en el residuo
                difi = difi + (drv("N") - drv("Ne"))
                'resi = el resultado de colocar n- n clara y los v-v tabla.

                resi = drv("N") - drv("Ne") - NSi(Ncara, Ncb, difi, Ncfinal)

                drv("Ne") += resi
                Ncfinal = Ncfinal + (drv("N") - Nac)
            Next

            'Yo creo que aquí ya no realiza nada más.

            For Each drv In dvdesagregacion
                Nsuma = Nsuma + drv("N")
                Nestar = Nestar + drv("Ne")
                Gsuma = Gsuma + drv("G")
                Gestar = Gestar + drv("Ge")
                Psuma = Psuma + drv("Btotal")
                Pesuma = Pesuma + drv("Dtotal")
                Csuma = Csuma + drv("CBtotal")
                Cesuma = Cesuma + drv("CDtotal")
                Vsuma = Vsuma + drv("V")
                Vdcsuma = Vdcsuma + drv("Vdc")
            Next


            'si vc a 0 hay que ponerlo a cero. Todas las demás tb se ponen a cero:
            dvEvolucion.Item(filano)("Ne") = Math.Round(Nestar)
            dvEvolucion.Item(filano)("Ge") = Gestar

            dvEvolucion.Item(filano)("V") = Vsuma
            dvEvolucion.Item(filano)("Vdc") = Vdcsuma
            dvEvolucion.Item(filano)("Ve") = Vsuma - Vdcsuma

            dvEvolucion.Item(filano)("P") = Psuma
            dvEvolucion.Item(filano)("Pe") = Pesuma
            dvEvolucion.Item(filano)("Pdc") = Psuma - Pesuma

            dvEvolucion.Item(filano)("C") = Csuma
            dvEvolucion.Item(filano)("Ce") = Cesuma
            dvEvolucion.Item(filano)("Cdc") = Csuma - Cesuma

            ' ttuc restarts only when some trees were actually removed.
            If Nestar > 0 Then
                dvEvolucion.Item(filano)("ttuc") = 0 'hay que sacar el analisis con los valores DE teoría de la evolución
            End If
            dvEvolucion.Item(filano).EndEdit()

            If dvEvolucion.Item(filano)("ttuc") < 900 Then chkMortalidad.Checked = False
            'Haciendo un refresh con los checkbox funciona bien
            'quitando todos los refresh o poniendo algún datagrid1.current.cell = ... y es necesario 
            'si se pone un msgbox arriba entonces si es necesario ponerlo.
            DataGrid1.Refresh()


        Catch exc As Exception
            Cursor = Cursors.Default
            MessageBox.Show(exc.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default

        End Try


    End Sub
    ''' <summary>
    ''' Tries a candidate Ncb with the same residual rule as RealizaClara. Returns the removed basal
    ''' area percentage minus the target, which is zero at the root. Each class's Ne is put back
    ''' from ica, so the view is left as it was.
    ''' </summary>
    Private Function IterarNsi(ByVal dvdesagregacion As DataView, ByVal Gcb As Single, ByVal Nsuma As Single, ByVal Ncb As Single, ByVal Gsuma As String) As Single

        Dim drv As DataRowView
        Dim difi, resi As Single
        Dim Gestara As Double
        resi = 0
        difi = 0
        Dim ca As Double = 0
        Gestara = 0
        Dim ica As Double = 0

        For Each drv In dvdesagregacion
            ca = drv("Ne")
            difi = difi + (drv("N") - drv("Ne"))
            ica = drv("Ne")
            drv("Ne") = drv("N") - drv("Ne") - NSi(Nsuma, Ncb, difi, resi)
            'resi = el resultado de colocar n- n clara y los v-v tabla.
            resi = resi + (drv("N") - ca)
            Gestara = Gestara + drv("Ge")
            drv("Ne") = ica
        Next
        'falta la G y metiendo la en el bucle me sale mal
        IterarNsi = 100 * Gestara / CDbl(Gsuma) - Gcb


    End Function


    ''' <summary>
    ''' Returns how many of the Nac trees are kept over the cumulative range X1 to X2. With z = 1 -
    ''' Ne/Nac and X1 = 0, X2 = Nac it gives Nac*z = Nac - Ne. Summed over all classes it therefore
    ''' keeps Nac - Ne trees in total. Example: Nac = 800, Ne = 100 gives z = 0.875 and 700 kept. Ne
    ''' = 0 gives z = 1, so each class keeps X2 - X1. Nac = 0, or Ne equal to Nac (z = 0), makes the
    ''' division blow up.
    ''' </summary>
    Private Function NSi(ByVal Nac As Single, ByVal Ne As Single, ByVal X2 As Single, ByVal X1 As Single) As Single

        'b = 1+ b**(1+z/(1+z-B)) c1 = 1000
        'mortalidad inversa
        'alfa = 54.846*((c1/Nac)**-1.14422)

        'C = 17414*((Nac/1000)**-1,606043622)

        Dim z As Single
        z = 1 - Ne / Nac
        NSi = Nac * z * (((X2 / Nac) ^ (1 / z)) - ((X1 / Nac) ^ (1 / z)))
        'f = (alfa/(1+z-B))*((n/ciM)**(1-B-z/(1-B-z)))


    End Function

    ''' <summary>
    ''' Only the last row can be deleted, and the first row is always kept.
    ''' </summary>
    Private Sub cmdBorrarFila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ''Borrar última fila
        'Hay que pensar luego lo de actualizar los codigos
        'si se añade una línea en evolución después del borrado
        If dvEvolucion.Count > 1 Then
            dvEvolucion.Item(Me.dvEvolucion.Count - 1).Delete()
        End If

    End Sub

    Private Sub cmdClara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Cursor = Cursors.WaitCursor
        ' Each trackbar step is half a percent, e.g. a value of 75 gives 37.5%.
        RealizaClara(tbCS.Value / 2, tbCB.Value / 2, True)
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CortaFInal()
    End Sub

End Class
