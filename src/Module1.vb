''' <summary>
''' Species-specific forest growth and yield equations, each chosen by a Short model code from 0 to
''' 5 that StrModelo turns into a species name. Codes 2 and 3 share one set of equations, shifted by
''' k = code − 2. Hod projects height between ages and S fixes the reference age; Gi gives a value
''' from age and S, Gp steps it forward one year, and Mortalidade reduces the tree count. N inverts
''' Gi by bisection, and Desagregacion turns stand values into Weibull class shares through
''' WeibullC, Dm and Gamma. Per-tree functions give height, volume and component biomass, and most
''' functions return 0 for an unknown code.
''' </summary>
Module Module1
    Public nombreD As String = ""
    Public DmD As Single = 35
    Public LtD As Single = 200
    Public PuD As Single = 0

    Public nombreS As String = ""
    Public DmS As Single = 15
    Public LtS As Single = 200
    Public PuS As Single = 0

    Public nombreT As String = ""
    Public DmT As Single = 7
    Public LtT As Single = 200
    Public PuT As Single = 0

    ''' <summary>
    ''' Codes 2 and 3 name the same species, split into interior and coast. Any other code gives an
    ''' empty string.
    ''' </summary>
    Public Function StrModelo(ByVal modelo As Short) As String
        Select Case modelo
            Case 0
                StrModelo = "Pinus radiata"
            Case 1
                StrModelo = "Pinus sylvestris"
            Case 2
                StrModelo = "Pinus pinaster (Interior)"
            Case 3
                StrModelo = "Pinus pinaster (Costa)"
            Case 4
                StrModelo = "Betula alba"
            Case 5
                StrModelo = "Quercus robur"
            Case Else
                StrModelo = ""
        End Select
    End Function

    ''' <summary>
    ''' Code 1 gives 140 and code 5 gives 150. Every other code, unknown ones included, gives 70.
    ''' </summary>
    Function EdadLimite(ByVal modelo As Short) As Short
        Select Case modelo
            Case 0 ' Pr
                EdadLimite = 70
            Case 1 ' Ps
                EdadLimite = 140
            Case 2, 3  ' Pp
                EdadLimite = 70
            Case 4 ' Ba
                EdadLimite = 70
            Case 5 ' Q
                EdadLimite = 150
            Case Else
                EdadLimite = 70
        End Select
    End Function

    ''' <summary>
    ''' Negative values already carry their minus sign from ToString, so they pass through
    ''' unchanged. For example, 3 gives "+3" and 0 gives "±0".
    ''' </summary>
    Public Function ConSigno(ByVal A As Single) As String
        If A > 0 Then
            ConSigno = "+" & A.ToString
        ElseIf A = 0 Then
            ConSigno = "±" & A.ToString
        Else
            ConSigno = A.ToString
        End If
    End Function


    ''' <summary>
    ''' Despite the note below, the code keeps T significant digits and truncates toward zero. For N
    ''' = 1234.5 and T = 3: T becomes 2, i = 3, Floor(123.45) = 123, and 123 × 10 = 1230. The final
    ''' Math.Round keeps T + 1 decimals (the caller's T). For values below 1 this can drop further
    ''' digits: 0.012345 with T = 2 gives 0.012 and then 0.01.
    ''' </summary>
    Public Function Round2(ByVal N As Single, ByVal T As Short) As Single
        'T <= numero de decimales con que nos vamos a quedar
        'la funcion rouns da problemas
        Dim i As Short
        If N > 0 Then
            T -= 1
            i = Math.Floor(Math.Log10(N))
            Round2 = Math.Round(Math.Floor(N * 10 ^ (T - i)) * 10 ^ (i - T), T + 1)
        ElseIf N < 0 Then
            N = -1 * N
            T -= 1
            i = Math.Floor(Math.Log10(N))
            Round2 = -1 * Math.Round(Math.Floor(N * 10 ^ (T - i)) * 10 ^ (i - T), T + 1)
        Else
            ' Zero is returned as is, because Log10(0) would be negative infinity.
            Round2 = N
        End If
    End Function

    ''' <summary>
    ''' Ho is taken as the height at age T, and Hod projects it to a fixed reference age: 40 for
    ''' code 1, 60 for code 5, 20 otherwise. Modelo is a String, so each Case compares by conversion
    ''' and then passes through CShort. Hod ignores its Ho1 argument.
    ''' </summary>
    Function S(ByVal Modelo As String, ByVal Ho As Single, ByVal T As Short) As Single
        Select Case Modelo
            Case 0
                Return Hod(CShort(Modelo), 0, 20, Ho, T)
            Case 1
                Return Hod(CShort(Modelo), 0, 40, Ho, T)
            Case 2 To 3
                Return Hod(CShort(Modelo), 0, 20, Ho, T)
            Case 4
                Return Hod(CShort(Modelo), 0, 20, Ho, T)
            Case 5
                Return Hod(CShort(Modelo), 0, 60, Ho, T)
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Projects height S, known at age t1, to age t2; t1 = 0 selects the same default age that S
    ''' uses. Ho1 is not read. In every case, t2 = t1 returns S mathematically, which gives a quick
    ''' check after editing coefficients.
    ''' </summary>
    Public Function Hod(ByVal Modelo As Short, ByVal Ho1 As Single, ByVal t2 As Short, ByVal S As Single, ByVal t1 As Short) As Single
        Dim ja, jb As Single
        Select Case Modelo
            Case 0 'Pr
                If t1 = 0 Then
                    t1 = 20
                End If
                ' ja is the log of a value between 0 and 1, so it is negative and the root stays
                ' real. jb is the positive root of jb² − (ln S + 1.755·ja)·jb + 12.44·ja = 0,
                ' since 49.76 = 4 × 12.44.
                ja = Math.Log(1 - Math.Exp(-0.06738 * t1))
                jb = 0.5 * (Math.Log(S) + 1.755 * ja + (Math.Pow(Math.Log(S) + 1.755 * ja, 2) - 49.76 * ja) ^ 0.5)
                Return S * ((1 - Math.Exp(-0.06738 * t2)) / (1 - Math.Exp(-0.06738 * t1))) ^ (-1.755 + 12.44 / jb)

            Case 1   ' Ps
                If t1 = 0 Then
                    t1 = 40
                End If
                ' This closed form returns S when t1 = t2, because the ratio becomes 1. S must not
                ' be 0.
                Return 51.39191 / (1 - (1 - 51.39191 / S) * (t1 / t2) ^ 1.276885)

            Case 2, 3  ' Pp
                If t1 = 0 Then
                    t1 = 20
                End If
                ' k is 0 for code 2 and 1 for code 3, and it shifts every coefficient. Gi, Gp and
                ' h use the same scheme.
                Dim k As Short = Modelo - 2
                ja = (S - 72.69 + 27.86 * k) / (1 + (2.993 + 5.084 * k) * S * (t1 ^ -1.486))
                Return (72.69 - 27.86 * k + ja) / (1 - (2.993 + 5.084 * k) * ja * t2 ^ -1.486)

            Case 4  ' Ba
                If t1 = 0 Then
                    t1 = 20
                End If
                ' ja is the positive root of ja² − (S − 19.8)·ja − 758·S·t1^−1.398 = 0, since 3032
                ' = 4 × 758. This makes the next line return S at t2 = t1.
                ja = (S - 19.8 + ((19.8 - S) ^ 2 + 3032 * S * t1 ^ -1.398) ^ 0.5) / 2
                Return (19.8 + ja) / (1 + (758 / ja) * t2 ^ -1.398)

            Case 5   ' Q
                If t1 = 0 Then
                    t1 = 60
                End If
                ' This follows the same pattern as model 0, with 29.916 = 4 × 7.479.
                ja = Math.Log(1 - Math.Exp(-0.0144 * t1))
                jb = 0.5 * (Math.Log(S) + 1.049 * ja + ((Math.Log(S) + 1.049 * ja) ^ 2 - 29.916 * ja) ^ 0.5)
                Return S * ((1 - Math.Exp(-0.0144 * t2)) / (1 - Math.Exp(-0.0144 * t1))) ^ (-1.049 + 7.479 / jb)
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Ho is not read. For model 0 with t = 20, S = 20 and N = 1000, the result is −52.23 + 53.52 +
    ''' 26.12 + 10.08 = 37.49. Models 1, 2 and 3 do not depend on N.
    ''' </summary>
    Public Function Gi(ByVal modelo As Short, ByVal t As Short, ByVal Ho As Single, ByVal N As Single, ByVal S As Single) As Single
        Dim ja As Single
        Select Case modelo
            Case 0   ' Pr
                Gi = -52.23 + 2.676 * t + 1.306 * S + 0.01008 * N
                Exit Function
            Case 1   ' Ps
                Gi = 92.39641 * Math.Exp(-(1592.896 / S) * t ^ (-1.368563))
            Case 2, 3 ' Pp
                Dim k As Short = modelo - 2
                ja = (4.363 - 0.1489 * k) * S ^ 0.07383
                Gi = Math.Exp(ja) * Math.Exp(-(-167.5 + (999.1 - 50.34 * k) / ja) * t ^ -0.8936)
                Exit Function
            Case 4   ' Ba
                Gi = 1.512 * N ^ 0.3799 * Math.Exp(-27.01 / t + 0.07972 * S)
                Exit Function
            Case 5   ' Q
                Gi = 104.8 * (1 - Math.Exp(-0.006031 * t)) ^ (14.62 / S + 167.1 / N)
                Exit Function
            Case Else
                Gi = 0
        End Select
    End Function

    ''' <summary>
    ''' Steps G1 from age t − 1 to age t. Ho2, N2, Ne, ttuc and Ndc are not read, and Ho1 and N1 are
    ''' used only by model 5. An unlisted code falls out of the Select and returns the default 0. t1
    ''' raised to negative powers needs t ≥ 2.
    ''' </summary>
    Public Function Gp(ByVal modelo As Short, ByVal t As Short, ByVal G1 As Single, ByVal Ho1 As Single, ByVal Ho2 As Single, ByVal N1 As Single, ByVal N2 As Single, ByVal Ne As Single, ByVal ttuc As Single, ByVal Ndc As Single) As Single
        Dim ja As Single
        Dim t1 As Short = CShort(t - 1)
        Dim t2 As Short = t
        Select Case modelo
            Case 0   ' Pr
                ' ja is the quadratic root that makes the curve pass through G1 at t1, since 5564
                ' = 4 × 1391. The next line then evaluates the curve at t2.
                ja = t1 ^ -0.9233 / 2 * (-276.1 + t1 ^ 0.9233 * Math.Log(G1) + (5564 * t1 ^ 0.9233 + (276.1 - t1 ^ 0.9233 * Math.Log(G1)) ^ 2) ^ 0.5)
                Gp = Math.Exp(ja) * Math.Exp(-(-276.1 + 1391 / ja) * t2 ^ (-0.9233))
                Exit Function
            Case 1   ' Ps
                ' For example, G1 = 30 and t = 21 give an exponent of (20/21)^1.3686 ≈ 0.935, so
                ' 92.4 × 0.3247^0.935 ≈ 32.3.
                Gp = 92.39641 * (G1 / 92.39641) ^ ((t1 / t) ^ 1.368563)
            Case 2, 3  ' Pp
                Dim k As Short = modelo - 2

                ' This uses the same root construction as model 0, with the 4 written out
                ' explicitly.
                ja = t1 ^ -0.8936 / 2 * (-167.5 + (t1) ^ 0.8936 * Math.Log(G1) + (4 * (999.1 - 50.34 * k) * (t1) ^ 0.8936 + (167.5 - (t1) ^ 0.8936 * Math.Log(G1)) ^ 2) ^ 0.5)
                Gp = Math.Exp(ja) * Math.Exp(-(-167.5 + (999.1 - 50.34 * k) / ja) * t ^ (-0.8936))
                Exit Function
            Case 4   ' Ba
                ja = 0.5 * t1 ^ -0.9385 * (-136.4 + t1 ^ 0.9385 * Math.Log(G1) + (2571.2 * t1 ^ (0.9385) + (136.4 - t1 ^ 0.9385 * Math.Log(G1)) ^ 2) ^ 0.5)
                Gp = Math.Exp(ja) * Math.Exp((136.4 - 642.8 / ja) * t2 ^ -0.9385)
                Exit Function

            Case 5
                ja = t1 / t2   ' Q
                ' With ja = t1/t2 below 1, the result blends G1 toward a term built from Ho1 and
                ' N1.
                Return G1 ^ ja * Math.Exp(0.8579 * Math.Log(Ho1) * (1 - ja) + 0.306 * Math.Log(N1) * (1 - ja))
        End Select
    End Function

    ''' <summary>
    ''' Only model 0 has an equation; G = 30 and Ho = 20 give 0.5738 × 23.41 × 17.47 ≈ 235.
    ''' </summary>
    Public Function V(ByVal modelo As Short, ByVal Ho As Single, ByVal G As Single) As Single
        Select Case modelo
            Case 0  ' Pr
                Return 0.5738 * (G ^ 0.9271) * (Ho ^ 0.9548)
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' N1 changes only when Conmortalidad is true and ttuc exceeds 900. IH is not read, and codes 2
    ''' and 3 fall to Case Else.
    ''' </summary>
    Public Function Mortalidade(ByVal modelo As Short, ByVal N1 As Single, ByVal t1 As Short, ByVal t2 As Short, ByVal S As Single, ByVal IH As Single, ByVal Conmortalidad As Boolean, ByVal ttuc As Short) As Single
        If Conmortalidad And ttuc > 900 Then
            Select Case modelo
                ' Each outer exponent is the reciprocal of its inner one: −3.1636 = −1/0.3161,
                ' −0.62909 = −1/1.5896 and −1.581 = −1/0.63251. So t2 = t1 returns N1, and a
                ' positive added term lowers N.
                Case 0
                    Return ((N1 ^ -0.3161 + 1.053 ^ (t2 - 100) - 1.053 ^ (t1 - 100)) ^ -3.1635558367605188) 'el ultimo exponente da problemas con el Round
                Case 1
                    Return (N1 ^ -1.5896 + 0.0000000000011 * S * (t2 ^ 3.3079 - t1 ^ 3.3079)) ^ -0.6290890790135883
                Case 4
                    Return ((N1 ^ -0.6325110689437066 + 0.004637 * Math.Log(S) * ((t2 / 100) ^ 1.581 - (t1 / 100) ^ 1.581)) ^ -1.581)
                Case 5
                    ' For N1 = 1000 over 10 years, the result is 1000 × e^−0.1533 ≈ 858.
                    Return N1 * Math.Exp(-0.01533 * (t2 - t1))
                Case Else
                    Return N1
            End Select
        Else
            Return N1
        End If
    End Function

    ''' <summary>
    ''' Fits a Weibull shape by bisection and derives the scale from the mean diameter. It fills
    ''' Matriz(0..120) with the share in each unit-wide class [i, i+1), so Matriz needs at least 121
    ''' elements. The shares are not multiplied by n2.
    ''' </summary>
    Public Sub Desagregacion(ByVal modelo As Short, ByVal Ho As Single, ByVal Dg As Single, ByVal t As Short, ByVal n2 As Single, ByRef Matriz() As Single, ByVal g As Single)
        Dim deltaC, cIzq, forma, escala, cDer As Single
        Dim Raiz(101) As Single, i As Short
        cDer = 20
        ' Bisection for the Weibull shape between cIzq = 1 and cDer = 20. It stops on an exact zero
        ' of WeibullC or when the midpoint moves less than 0.0001.
        cIzq = 1
        Raiz(0) = cIzq
        For i = 1 To 100
            Raiz(i) = (cIzq + cDer) / 2
            If WeibullC(modelo, Ho, Dg, Raiz(i), t, n2, g) = 0 Then
                Exit For
            End If
            deltaC = Raiz(i) - Raiz(i - 1)
            If Math.Abs(deltaC) < 0.0001 Then
                Exit For
            End If
            ' This keeps the half where WeibullC changes sign. With no sign change, the bounds
            ' stay put and the next midpoint repeats, so deltaC becomes 0 and the loop exits with
            ' forma = 10.5.
            If WeibullC(modelo, Ho, Dg, Raiz(i), t, n2, g) * WeibullC(modelo, Ho, Dg, cDer, t, n2, g) < 0 Then
                cIzq = Raiz(i)
            ElseIf WeibullC(modelo, Ho, Dg, cIzq, t, n2, g) * WeibullC(modelo, Ho, Dg, Raiz(i), t, n2, g) < 0 Then
                cDer = Raiz(i)
            End If
        Next
        ' The step halves each pass, starting from 9.5, and drops below 0.0001 within about 18
        ' passes. The loop therefore leaves by Exit For, with i on the last midpoint.
        forma = Raiz(i) : Dim dMedio As Single
        dMedio = Dm(modelo, Dg, Ho, t, n2, g)
        ' A Weibull mean is b·Γ(1 + 1/c), so dividing by Γ(1 + 1/c) gives the scale; for c = 1,
        ' Γ(2) = 1 and the scale equals dMedio.
        escala = dMedio / Gamma(1 + 1 / forma)

        For i = 0 To 120
            ' The difference of the CDF at consecutive bounds is the class share; the sum of all
            ' shares is F(121), which is below 1 when trees exceed 121.
            Matriz(i) = FrecuenciaCD((i + 1), escala, forma) - FrecuenciaCD(i, escala, forma)
        Next
    End Sub

    ''' <summary>
    ''' This is the Weibull CDF, which is 0 at X = 0 and rises toward 1.
    ''' </summary>
    Public Function FrecuenciaCD(ByVal X As Single, ByVal b As Single, ByVal c As Single) As Single
        Return 1 - Math.E ^ (-((X / b) ^ c))
    End Function
    ''' <summary>
    ''' Zero when a Weibull with shape C and mean dMedio has the variance Dg² − dMedio². This treats
    ''' Dg as the quadratic mean diameter, so Dg² = mean² + variance. It returns a boxed Double,
    ''' as its return type is Object.
    ''' </summary>
    Public Function WeibullC(ByVal modelo As Short, ByVal Ho As Single, ByVal Dg As Single, ByVal C As Single, ByVal t As Short, ByVal N As Single, ByVal G As Single)
        Dim dMedio, var As Single
        dMedio = Dm(modelo, Dg, Ho, t, N, G)
        var = Dg ^ 2 - dMedio ^ 2
        ' The Weibull variance is b²·[Γ(1 + 2/C) − Γ(1 + 1/C)²], where b = dMedio / Γ(1 + 1/C).
        Return -var + dMedio ^ 2 / (Gamma(1 + 1 / C) ^ 2) * (Gamma(1 + 2 / C) - Gamma(1 + 1 / C) ^ 2)
    End Function

    ''' <summary>
    ''' Dg minus a positive exponential term, so the result always lies below Dg; unknown codes give
    ''' 0. Models 0 and 4 first convert Ho to S at reference age 20 through Hod, and model 5 uses N
    ''' and G. Only case 1 builds its exponent from a0 to a3, and a3 = 0 drops t.
    ''' </summary>
    Public Function Dm(ByVal modelo As Short, ByVal Dg As Single, ByVal Ho As Single, ByVal t As Short, ByVal N As Single, ByVal G As Single) As Single
        Dim a0, a1, a2, a3 As Single
        Select Case modelo
            Case 0 'Pinus radiata
                a0 = -1.2777
                a1 = 0.000125
                a2 = 0.0462
                a3 = 0.00854
                Dim S As Single = Hod(modelo, 0, 20, Ho, t)
                Dm = Dg - (Math.Exp(0.1449 - (19.76 / t) + 0.0001345 * N + 0.03264 * S))
            Case 1 'Pinus sylvestris
                a0 = -1.2942
                a1 = 0.000187
                a2 = 0.0363
                a3 = 0
                Dm = Dg - (Math.E ^ (a0 + a1 * N + a2 * Ho + a3 * t))
            Case 2, 3 'Pp
                Dm = Dg - Math.Exp(-0.4456 - (10.99 / t) + 0.02221 * Ho)
            Case 4 'FDvBerbes-Blanco 1988b
                Dim S As Single = Hod(modelo, 0, 20, Ho, t)
                Dm = (Dg - (Math.Exp(-1.31 + 0.08459 * Ho - 0.04192 * S)))
            Case 5
                Dm = (Dg - (Math.Exp(-0.0001691 * N + 0.013342 * G)))
        End Select
    End Function

    ''' <summary>
    ''' A Lanczos series with six coefficients that returns Γ(Z) directly, because of the division
    ''' by Z; Γ(2) ≈ 1 and Γ(1.5) ≈ 0.886. Z must be positive, and callers pass 1 + 1/c or 1 + 2/c.
    ''' </summary>
    Public Function Gamma(ByVal Z As Double) As Double
        Dim suma, constante As Double
        suma = 76.18009172947146 / (Z + 1)
        suma += -86.50532032941678 / (Z + 2)
        suma += 24.01409824083091 / (Z + 3)
        suma += -1.231739572450155 / (Z + 4)
        suma += 0.001208650973866179 / (Z + 5)
        suma += -0.00000539523938495 / (Z + 6)
        constante = (2 * Math.PI) ^ 0.5
        Return (constante / Z * (1.000000000190015 + suma)) * ((Z + 5.5) ^ (Z + 0.5)) * Math.Exp(-(Z + 5.5))
    End Function

    ''' <summary>
    ''' Gives the height of a tree of diameter d from Ho at diameter D0; every case returns Ho when
    ''' d = D0. t is not read, and unknown codes give 0.
    ''' </summary>
    Public Function h(ByVal modelo As Short, ByVal t As Short, ByVal d As Single, ByVal Ho As Single, ByVal Dg As Single, ByVal D0 As Single, ByVal N As Single) As Single
        Select Case modelo

            Case 0 'Pr
                Return (1.3 ^ 1.633 + (Ho ^ 1.633 - 1.3 ^ 1.633) * (1 - Math.Exp(-0.02961 * d)) / (1 - Math.Exp(-0.02961 * D0))) ^ (1 / (1.633))

            Case 1    'Chapman-Richards para Pinus sylvestris(Berbes 1996a)
                Return 1.3 + (Ho - 1.3) * Math.E ^ (7.1966 * (1 / D0 - 1 / d))

            Case 2, 3 'Pinus pinaster
                Dim k As Short = modelo - 2
                Return (1.3 ^ (1.894 + 1.469 * k) + (Ho ^ (1.894 + 1.469 * k) - 1.3 ^ (1.894 + 1.469 * k)) * (1 - Math.Exp(-(0.04611 - 0.04734 * k) * d)) / (1 - Math.Exp(-(0.04611 - 0.04734 * k) * D0))) ^ (1 / (1.894 + 1.469 * k))

            Case 4
                'FMd/vBerbes-Blanco 1988b
                Return (1.3 + (Ho - 1.3) * Math.E ^ ((2.461 - 0.2336 * Ho - 0.2737 * Dg) * (1 / d - 1 / D0)))

            Case 5
                Return 1.3 + (Ho - 1.3) * Math.E ^ ((-0.604 * Ho + 0.001119 * N) * (1 / d - 1 / D0))
        End Select
    End Function
    ''' <summary>
    ''' Returns the mean diameter of the first 100 trees taken in view order, so the view's sort
    ''' decides which trees count. Rows (60, 30) and (80, 25) give (1800 + 40 × 25) / 100 = 28.
    ''' Fewer than 100 trees gives the weighted mean of all of them, and an empty view gives 0/0,
    ''' which is NaN.
    ''' </summary>
    Public Function Ddom(ByVal ds As DataView) As Single
        Dim nAcum As Single
        Dim sdm As Single
        For Each r As DataRowView In ds
            Dim nt As Single = CSng(r("N"))
            Dim dc As Single = CSng(r("CD"))
            If nAcum + nt < 100 Then
                sdm += nt * dc
                nAcum += nt
            Else
                sdm += (100 - nAcum) * dc
                nAcum = 100
                Exit For
            End If
        Next
        Return sdm / nAcum

    End Function

    ''' <summary>
    ''' Quadratic mean diameter from total G and total N: G = 30 and N = 1000 give √(120 / 3141.6) ×
    ''' 100 ≈ 19.5. nTotal is a Short, so a total above 32767 trees throws an overflow.
    ''' </summary>
    Public Function DgDesagregado(ByVal ds As DataView) As Single
        Dim r As DataRowView
        Dim nTotal As Short
        Dim gTotal As Single
        Dim nFila As Short
        For Each r In ds
            ' CShort rounds each row's N to whole trees, using banker's rounding, while G is
            ' summed unrounded.
            nFila = CShort(r("N"))
            gTotal += r("G")
            nTotal += nFila
        Next
        Return (Math.Sqrt(4 * gTotal / (nTotal * Math.PI)) * 100)
    End Function

    ''' <summary>
    ''' Computes a·d^b·h^c per model; model 0 with d = 20 and h = 15 gives about 0.207. Unknown
    ''' codes return the default 0.
    ''' </summary>
    Public Function TarifaV(ByVal modelo As Short, ByVal d As Single, ByVal h As Single) As Single
        Select Case modelo
            Case 0
                Return ((0.00004851 * (d ^ 1.883) * (h ^ 1.004)))
            Case 1
                Return ((0.00006421 * (d ^ 1.817) * (h ^ 1.001)))
            Case 2, 3
                Return ((0.00003974 * (d ^ 1.876) * (h ^ 1.079)))
            Case 4
                Return ((0.00005991 * (d ^ 1.925) * (h ^ 0.8637)))
            Case 5
                Return ((0.00004618 * (d ^ 1.771) * (h ^ 1.165)))
        End Select
    End Function

    ''' <summary>
    ''' Sums disks 0.01 thick, each centred in its slice by the 0.005 start, from hbase to hapice.
    ''' di_kozak is divided by 100 before squaring. If hapice is below hbase + 0.005, the result is
    ''' 0.
    ''' </summary>
    Public Function int_num_vi(ByVal hbase As Single, ByVal hapice As Single, ByVal d As Single, ByVal h As Single) As Single
        Dim paso, hi, suma, vTramo As Single
        paso = 0.01
        hi = hbase + 5 / 1000
        suma = 0
        While hi <= hapice
            vTramo = Math.PI / 4 * (di_kozak(hi, d, h) / 100) ^ 2 * paso
            hi += paso
            suma += vTramo
        End While
        Return suma
    End Function
    ''' <summary>
    ''' At hi = 1.3, z equals p, so x = 1 and the result is a0·d^a1·h^a2. At hi = h, x = 0. h must
    ''' differ from 1.3, or x divides by zero.
    ''' </summary>
    Public Function di_kozak(ByVal hi As Single, ByVal d As Single, ByVal h As Single) As Single

        Dim a0 As Single = 0.9652
        Dim a1 As Single = 0.9421
        Dim a2 As Single = 0.08482
        Dim b0 As Single = 4.094
        Dim b1 As Single = -0.3939
        Dim b2 As Single = -0.4112
        Dim b3 As Single = -4.153
        Dim b4 As Single = 2.813
        Dim b5 As Single = 0.05345
        Dim b6 As Single = 0.3332


        Dim p As Single = 1.3 / h
        Dim z As Single = hi / h
        Dim x0 As Single = 1 - (z ^ (1 / 3))
        Dim x As Single = x0 / (1 - (p ^ (1 / 3)))
        Return a0 * d ^ a1 * h ^ a2 * x ^ (b0 + b1 * z ^ 4 + b2 * (1 / Math.Exp(d / h)) + b3 * x ^ 0.1 + b4 * (1 / d) + b5 * h ^ x0 + b6 * x)
    End Function

    ''' <summary>
    ''' Bisects N between 5 and 5000 for a zero of Gi, with G passed in Gi's S slot. It uses the
    ''' same scheme as Desagregacion and stops once the step falls below 0.001. Without a sign
    ''' change it returns Math.Round(2502.5) = 2502, which is rounded to even.
    ''' </summary>
    Public Function N(ByVal Modelo As String, ByVal Ho As Single, ByVal T As Short, ByVal G As Single) As Single
        Dim Deltax, Xizq, Xder As Single
        Dim Raiz(101) As Single
        Xder = 5000
        Xizq = 5
        Raiz(0) = Xizq
        Dim i As Single
        For i = 1 To 100
            Raiz(i) = (Xizq + Xder) / 2
            If Gi(CShort(Modelo), T, Ho, Raiz(i), G) = 0 Then
                Exit For
            End If
            Deltax = Raiz(i) - Raiz(i - 1)
            If Math.Abs(Deltax) < 0.001 Then
                Exit For
            End If
            If Gi(CShort(Modelo), T, Ho, Raiz(i), G) * Gi(CShort(Modelo), T, Ho, Xder, G) < 0 Then
                Xizq = Raiz(i)
            ElseIf Gi(CShort(Modelo), T, Ho, Xizq, G) * Gi(CShort(Modelo), T, Ho, Raiz(i), G) < 0 Then
                Xder = Raiz(i)
            End If
        Next
        Return Math.Round(Raiz(i))
    End Function

    ''' <summary>
    ''' Each component's fitted expression is divided by 1000; model 1 does not read H.
    ''' </summary>
    Public Function Bmadera(ByVal modelo As Short, ByVal d As Single, ByVal H As Single) As Single
        Select Case modelo
            Case 0

                Return (0.0123 * (d ^ 1.6042) * (H ^ 1.4131) + 0.0036 * (d ^ 2.656)) / 1000
            Case 1
                Return (0.02321 * (d ^ 2.708) + 0.00000037 * (d ^ 4.804)) / 1000
            Case 2, 3
                Return (0.3882 + 0.01149 * d * d * H + 0.0079 * (d ^ 2.098) * (H ^ 0.466)) / 1000
            Case 4
                Return (0.01792 * (d ^ 2.396) * (H ^ 0.6126)) / 1000
            Case 5
                Return (0.008004 * (d ^ 2.313) * (H ^ 1.015)) / 1000
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Only models 0 and 1 give non-zero values; G and h are not read.
    ''' </summary>
    Public Function Bcorteza(ByVal modelo As Short, ByVal d As Single, ByVal G As Single, ByVal h As Single) As Single
        Select Case modelo
            Case 0
                Return (0.06174 * (d ^ 2.144)) / 1000
            Case 1
                Return (0.01089 * (d ^ 2.628)) / 1000
            Case 2, 3
                Return 0
            Case 4
                Return 0
            Case 5
                Return 0
            Case Else
                Return 0
        End Select
    End Function
    Public Function Brgruesas(ByVal modelo As Short, ByVal d As Single, ByVal H As Single) As Single
        Select Case modelo
            Case 0
                Return (1.937699 + 0.001065 * H * (d ^ 2)) / 1000
            Case 1
                Return (0.02036 * (d ^ 2.141)) / 1000
            Case 2, 3
                Return (3.2019 - 0.0148 * (d ^ 2) - 0.4228 * H + 0.0028 * H * (d ^ 2)) / 1000
            Case 4
                Return (0.06712 * (d ^ 1.993)) / 1000
            Case 5
                Return (0.003261 * d * d * H) / 1000
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Models 0, 2 and 3 have negative H exponents, so a taller tree of the same d gets less.
    ''' </summary>
    Public Function Brfinas(ByVal modelo As Short, ByVal d As Single, ByVal H As Single) As Single
        Select Case modelo
            Case 0
                Return (0.0363 * (d ^ 2.6091) * (H ^ -0.9417)) / 1000
            Case 1
                Return (0.1432 * (d ^ 1.51)) / 1000
            Case 2, 3
                Return (0.0978 * (d ^ 2.2881) * (H ^ -0.9648)) / 1000
            Case 4
                Return (0.02472 * (d ^ 2.346)) / 1000
            Case 5
                Return (0.07345 * (d ^ 1.668)) / 1000
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Only models 0, 2 and 3 give non-zero values.
    ''' </summary>
    Public Function Bramillos(ByVal modelo As Short, ByVal d As Single, ByVal H As Single) As Single
        Select Case modelo
            Case 0
                Return (0.0078 * (d ^ 1.9606)) / 1000
            Case 1
                Return 0
            Case 2, 3
                Return (0.00188 * (d ^ 2.1537)) / 1000
            Case 4
                Return 0
            Case 5
                Return 0
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Hm is read only by models 2 and 3, and h only by model 4.
    ''' </summary>
    Public Function Baciculas(ByVal modelo As Short, ByVal d As Single, ByVal Hm As Single, ByVal h As Single) As Single
        Select Case modelo
            Case 0
                Return (0.0423 * (d ^ 1.7141)) / 1000
            Case 1
                Return (0.1081 * (d ^ 1.51)) / 1000
            Case 2, 3
                Return (0.0271 * (d ^ 2.5098) * (Hm ^ -0.6949)) / 1000
            Case 4
                Return (0.001042 * d * d * h) / 1000
            Case 5
                Return (0.01369 * d ^ 2) / 1000
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Returns one constant per model; code 1 gives 0.509 here and in the five functions below, and
    ''' unknown codes give 0.
    ''' </summary>
    Public Function Cmadera(ByVal modelo As Short) As Single
        Select Case modelo
            Case 1
                Return 0.509
            Case 0
                Return 0.504
            Case 2, 3
                Return 0.471
            Case 4
                Return 0.484
            Case 5
                Return 0.479
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Models 4 and 5 fall to Case Else and get 0.
    ''' </summary>
    Public Function Ccorteza(ByVal modelo As Short) As Single
        Select Case modelo
            Case 1
                Return 0.509
            Case 0
                Return 0.541
            Case 2, 3
                Return 0.508
            Case Else
                Return 0
        End Select
    End Function
    Public Function Crgruesas(ByVal modelo As Short) As Single
        Select Case modelo
            Case 1
                Return 0.509
            Case 0
                Return 0.513
            Case 2, 3
                Return 0.479
            Case 4
                Return 0.487
            Case 5
                Return 0.48
            Case Else
                Return 0
        End Select
    End Function
    Public Function Crfinas(ByVal modelo As Short) As Single
        Select Case modelo
            Case 1
                Return 0.509
            Case 0
                Return 0.525
            Case 2, 3
                Return 0.505
            Case 4
                Return 0.492
            Case 5
                Return 0.487
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Models 4 and 5 get 0, as in Ccorteza.
    ''' </summary>
    Public Function Cramillos(ByVal modelo As Short) As Single
        Select Case modelo
            Case 1
                Return 0.509
            Case 0
                Return 0.532
            Case 2, 3
                Return 0.497
            Case Else
                Return 0
        End Select
    End Function
    Public Function Caciculas(ByVal modelo As Short) As Single
        Select Case modelo
            Case 1
                Return 0.509
            Case 0
                Return 0.527
            Case 2, 3
                Return 0.497
            Case 4
                Return 0.497
            Case 5
                Return 0.486
            Case Else
                Return 0
        End Select
    End Function

End Module
