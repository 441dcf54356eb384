''' <summary>
''' Builds Rich Text Format report strings from stand-simulation results. The reports cover stand
''' evolution, per-diameter-class volume, biomass and carbon, a product breakdown by destination,
''' and a discounted cash-flow table. BuildReport, BuildReportCD and BuildReportVAN each write a
''' shared header (title, date from monthShort, model text from StrModelo, stand name), append the
''' string returned by one private table builder, and close the document with a final brace.
''' BuildDesagrega totals its DataView itself and writes its table inline. Table builders walk a
''' DataView row by row, restate the cell layout for every row, format values through ManageNullStr,
''' and end with a legend group.
''' </summary>
Module Module2

    ''' <summary>
    ''' Returns a complete RTF document: the opening group with an Arial font table, a generator tag
    ''' carrying GetVersion, the header block, the evolution table from BuildTable, and the closing
    ''' brace. Only dvevolucion feeds the table. The strings strTitle, strSubTitle and modelo appear
    ''' only in the header.
    ''' </summary>
    Public Function BuildReport(ByVal dvevolucion As DataView, ByVal dvorigen As DataView, ByVal strTitle As String, ByVal strSubTitle As String, ByVal modelo As String) As String
        Dim strRtf As String

        '---------------------------------------------------------------------
        ' RTF HEADER

        strRtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033" & _
            "{\fonttbl{\f0\fswiss\fcharset0 Arial;}}"


        '---------------------------------------------------------------------
        ' TEXTO

        strRtf = strRtf + "{\*\generator ReportGenerator " & GetVersion() & ";}" & _
            "\viewkind2\uc1\pard"


        '---------------------------------------------------------------------
        ' HEADER

        strRtf = strRtf + "\b\f0\fs36 GesMO\lang1034\super\b0\'a9 \lang1033\nosupersub\b\f1\fs36 2.1\par"
        strRtf = strRtf + "\b\f0\fs12  \'a9 2008 Instituto Forestal Ejemplo\par\par\par"

        ': Titulo
        strRtf = strRtf & "\b\f0\fs24 " & strTitle & "\b0\par "
        ' The date and the model text are inserted as returned. Titles are concatenated without
        ' escaping, so a backslash or brace inside them is read as RTF markup rather than text.
        strRtf = strRtf & "\fs18 Fecha de la simulaci\'f3n: " & monthShort() & "\par "
        ' \i and \i0 bracket the model name so that only it is italic. The trailing \par ends the
        ' header paragraph.
        strRtf = strRtf & "Modelo: \i " & StrModelo(modelo) & " \i0\par"

        ' Empty paragraphs are the only vertical spacing between header lines and the table.
        ' Removing them joins the blocks.
        strRtf = strRtf & "\par"

        '---------------------------------------------------------------------
        ': Titulo2
        strRtf = strRtf & "\b\fs20 Rodal: " & strSubTitle & " \b0\par"

        ' Separates the stand line from the first table row. The table begins with its own \trowd,
        ' so no extra paragraph reset is needed.
        strRtf = strRtf & "\par"

        '---------------------------------------------------------------------
        ': Tabla evolucion
        strRtf = strRtf + BuildTable(dvevolucion)


        ' Closes the group opened by "{\rtf1" at the start. The string from BuildTable carries its
        ' own balanced legend group, so this brace matches the outermost one only.
        strRtf = strRtf + "}"

        ' The result is plain text in RTF syntax. The caller is expected to load or save it as
        ' RTF.
        BuildReport = strRtf
    End Function


#Region " Table "

    ''' <summary>
    ''' Builds the evolution table: one header row of 19 labels, then one row per DataView row in
    ''' view order, then a legend group. Column boundaries are recomputed for every row, because RTF
    ''' rows carry their own cell layout and a row without \cellx definitions has no cells.
    ''' </summary>
    Private Function BuildTable(ByVal dvevolucion As DataView) As String

        ' Counts rows already written. It is used only to leave the current-growth column blank on
        ' the first row, which has no earlier row.
        Dim i As Short = 0
        Dim row As DataRowView
        Dim strRtf As String = ""
        Dim x As Short = 0
        ' Running right edge in twips. Each \cellx takes an absolute position, not a width, so
        ' this total grows across the loop.
        Dim width As Short = 0

        ' DEfinicion tabla
        strRtf = "\viewkind4\uc1\trowd\trgaph108\trleft-108"
        ' \brdrs\brdrw10 gives single borders 10 twips wide on all four row edges. \trgaph108 with
        ' \trleft-108 shifts the row left by the cell gap so cell text lines up with the margin.
        strRtf = strRtf + "\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 \trbrdrb\brdrs\brdrw10 "
        strRtf = strRtf + "\trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        ' Cell border control words apply to the next \cellx, so this prefix must come before each
        ' boundary, including the first.
        strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        For x = 1 To 18
            ' Column widths in twips, traced: column 1 adds 250; columns 3, 9 and 14 add 450; 6,
            ' 11, 16 and 17 add 480; the rest add 490. The boundaries run 250, 740, 1190 … up to
            ' 8420 after column 18.
            If x = 3 Or x = 9 Or x = 14 Then
                width = width + 450
            ElseIf x = 1 Then
                width = width + 250
            ElseIf x = 6 Or x = 11 Or x = 16 Or x = 17 Then
                width = width + 480
            Else
                width = width + 490
            End If
            ' Emits the boundary for this column, followed by the border prefix for the next cell.
            ' That prefix is consumed by the following \cellx, including the fixed 8900 one after
            ' the loop.
            strRtf = strRtf & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x

        ' The fixed \cellx8900 makes a 19th column 480 twips wide, matching the 19 header labels.
        ' \fs16 is in half-points, so headers are 8 pt, and \b...\b0 bolds only this row.
        strRtf = strRtf + "\cellx8900\pard\intbl\lang2057\f1\fs16\b t\cell Ho\cell N\cell dg\cell G\cell V\cell W\cell C\cell Ne\cell Ge\cell Ve\cell We\cell Ce\cell Np\cell Gp\cell Vp\cell Vt\cell Cm\cell Cc\cell\b0"
        ' \row ends the header row just filled. The \trowd glued to it resets row properties and
        ' restates borders and padding, so the next row starts from a clean definition.
        strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"


        ' Todas las columnas
        For Each row In dvevolucion

            ' Incremented before the row is written, so i is 1 on the first data row and the Cc
            ' check below sees it.
            i = i + 1

            ' DEfinicion de columnas
            strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
            ' Must be reset because width is a cumulative edge. Without the reset, the second
            ' row's boundaries would start at 8420 and run off the page.
            width = 0
            ' Same width rules as the header, so every data cell lines up under its label.
            For x = 1 To 18
                If x = 3 Or x = 9 Or x = 14 Then
                    width = width + 450
                ElseIf x = 1 Then
                    width = width + 250
                ElseIf x = 6 Or x = 11 Or x = 16 Or x = 17 Then
                    width = width + 480
                Else
                    width = width + 490
                End If
                strRtf = strRtf & "\cellx" & CStr(width) & _
                "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

            Next x


            '-------------------------------------------------------------------
            ': DATOS
            strRtf = strRtf + "\cellx8900\pard\intbl\lang2057\f1\fs14 "
            ' Age is written unformatted through ManageNullStr. Every other numeric column is
            ' rounded first, so those columns must hold values convertible to numbers, since
            ' Math.Round runs before ManageNullStr sees them.
            strRtf = strRtf & ManageNullStr(row("Edad")) & "\cell "
            ' Rounds to one decimal, then pads to two integer digits. For example, 7.26 becomes
            ' 7.3 and prints as "07.3".
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ho"), 1), "00.0")) & "\cell "
            ' With the "#" pattern a zero prints as an empty string, so a stand with no trees
            ' shows a blank cell. For example, 1234.6 rounds to 1235 and prints "1235".
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("N"), 0), "#")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("dg"), 1), "00.0")) & "\cell "

            ' "#.0" drops a leading zero: 0.44 rounds to 0.4 and prints ".4", while 25.37 prints
            ' "25.4".
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("G"), 1), "#.0")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("V"), 0), "#")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("P"), 0), "#")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("C"), 0), "#")) & "\cell "

            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ne"), 0), "#")) & "\cell "
            ' "#.#" omits the decimal when it is zero: 3.0 prints "3" and 2.46 prints "2.5".
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ge"), 1), "#.#")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ve"), 0), "#")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Pe"), 0), "#")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ce"), 0), "#")) & "\cell "

            ' "#0" keeps a single zero, so this and the later columns print "0" instead of a blank
            ' when nothing was removed.
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ndc"), 0), "#0")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Gdc"), 1), "#0.0")) & "\cell "
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Vdc"), 0), "#0")) & "\cell "

            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Vt"), 0), "#0")) & "\cell "
            ' Rounds to two decimals, then formats to one. For example, 3.456 becomes 3.46, which
            ' Format shows as "3.5".
            strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Cm"), 2), "#0.0")) & "\cell "
            ' Current growth compares against a previous period, so the first row gets an empty
            ' cell. Later rows format Cc exactly like Cm.
            If i > 1 Then
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Cc"), 2), "#0.0")) & "\cell "
            Else
                strRtf = strRtf & ManageNullStr("") & "\cell "
            End If


            ' Closes the data row and opens the definition for the next one. The same pattern
            ' repeats for every row in the view.
            strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 " & _
                              "\trbrdrr\brdrs\brdrw10 "
            strRtf = strRtf + "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        Next

        ' The \par after the last row ends the table, so the legend starts as normal text.
        strRtf = strRtf & "\par"

        '--------------------------------------------------------------------------
        ': Leyenda para el informe
        strRtf = strRtf & "  {\rtf1\ansi\ansicpg1252\deff0\deflang1033\deftab708{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\froman\fcharset0 Times New Roman;}}"
        ' The legend sits in its own group with a new font table, so its \lang, bold and
        ' \fs12-\fs16 settings end at the group's closing brace. The document text that follows is
        ' unaffected.
        strRtf = strRtf & "\viewkind4\uc1\pard\lang1034\b\f0\fs14   \par"
        strRtf = strRtf & "             t\b0\tab Edad del rodal (a\'f1os)\par"
        strRtf = strRtf & "\b          Ho\b0\tab Altura dominante (m)\par"
        strRtf = strRtf & "\b            N\b0\tab N\'famero de pies/ha antes de clara\par"
        strRtf = strRtf & "\b          dg\b0\tab Di\'e1metro medio cuadr\'e1tico antes de clara (cm)\par"
        strRtf = strRtf & "\b            G\b0\tab\'c1rea basim\'e9trica antes de clara (m\'b2/ha) \par"
        strRtf = strRtf & "\b            V\b0\tab Volumen antes de clara (m\'b3/ha)\par"
        strRtf = strRtf & "\b            W\b0\tab Biomasa total (peso seco) antes de clara (t/ha)\par"
        strRtf = strRtf & "\b            C\b0\tab Carbono total acumulado antes de clara (t/ha)\par"
        strRtf = strRtf & "\b          Ne\b0\tab N\'famero de pies/ha extra\'eddos\par"
        strRtf = strRtf & "\b          Ge\b0\tab\'c1rea basim\'e9trica extra\'edda (m\'b2/ha)\par"
        strRtf = strRtf & "\b          Ve\b0\tab Volumen extra\'eddo (m\'b3/ha)\par"
        strRtf = strRtf & "\b          We\b0\tab Biomasa total (peso seco) extraída (t/ha)\par"
        strRtf = strRtf & "\b          Ce\b0\tab Carbono total acumulado extraído (t/ha)\par"
        strRtf = strRtf & "\b          Np\b0\tab N\'famero de pies/ha despu\'e9s de clara\par"
        strRtf = strRtf & "\b          Gp\b0\tab\'c1rea basim\'e9trica despu\'e9s de clara (m\'b2/ha)\par"
        strRtf = strRtf & "\b          Vp\b0\tab Volumen despu\'e9s de clara (m\'b3/ha)\par"
        strRtf = strRtf & "\b           Vt\b0\tab Volumen total (m\'b3/ha)\par"
        ' Chr(123) and Chr(125) are the literal braces that open and close a group. Each "-1" is
        ' wrapped in its own group so \super applies to the exponent only.
        strRtf = strRtf & "\b         Cm\b0\tab Crecimiento medio en volumen de la masa total (m\'b3 ha" & Chr(123) & "\lang1034\langfe3082\super\langnp1034\insrsid6167483\charrsid6167483 -1" & Chr(125) & " a\'f1o" & Chr(123) & "\lang1034\langfe3082\super\langnp1034\insrsid6167483\charrsid6167483 -1" & Chr(125) & ")\par"
        strRtf = strRtf & "\b          Cc\b0\tab Crecimiento corriente en volumen de la masa total (m\'b3 ha" & Chr(123) & "\lang1034\langfe3082\super\langnp1034\insrsid6167483\charrsid6167483 -1" & Chr(125) & " a\'f1o" & Chr(123) & "\lang1034\langfe3082\super\langnp1034\insrsid6167483\charrsid6167483 -1" & Chr(125) & ")\par"
        strRtf = strRtf & "\f1\fs22\par"
        ' Closes the legend group opened with "  {\rtf1". The outer document brace is left for the
        ' caller.
        strRtf = strRtf & "}"

        ' Returned markup begins mid-document, so it is only valid when appended inside an already
        ' opened RTF group.
        BuildTable = strRtf

    End Function

#End Region

    ''' <summary>
    ''' Same header layout as BuildReport. tipo selects both the title line and the table builder: 1
    ''' for diameter classes, 2 for biomass, 3 for carbon. Any other value writes neither, leaving a
    ''' report with the header, date, model and stand lines only.
    ''' </summary>
    Public Function BuildReportCD(ByVal tipo As Short, ByVal dvevolucion As DataView, ByVal modelo As String, ByVal Titulo As String) As String
        Dim strRtf As String

        '---------------------------------------------------------------------
        ' RTF HEADER

        strRtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033" & _
            "{\fonttbl{\f0\fswiss\fcharset0 Arial;}}"


        '---------------------------------------------------------------------
        ' TEXTO

        strRtf = strRtf + "{\*\generator ReportGenerator " & GetVersion() & ";}" & _
            "\viewkind2\uc1\pard"


        '---------------------------------------------------------------------
        ' HEADER

        strRtf = strRtf + "\b\f0\fs36 GesMO\lang1034\super\b0\'a9 \lang1033\nosupersub\b\f1\fs36 2.1\par"
        strRtf = strRtf + "\b\f0\fs12  \'a9 2008 Instituto Forestal Ejemplo\par\par\par"

        ': Titulo
        If tipo = 1 Then
            ' These titles contain raw accented characters rather than the \'hh escapes used
            ' elsewhere. How they display depends on how the returned string is later turned into
            ' bytes.
            strRtf = strRtf & "\b\f0\fs24 INFORME DISTRIBUCIÓN DIAMÉTRICA\b0\par "
        ElseIf tipo = 2 Then
            strRtf = strRtf & "\b\f0\fs24 INFORME DESAGREGACIÓN BIOMASA\b0\par "
        ElseIf tipo = 3 Then
            strRtf = strRtf & "\b\f0\fs24 INFORME DESAGREGACIÓN CARBONO\b0\par "
        End If

        strRtf = strRtf & "\fs18 Fecha de la simulaci\'f3n: " & monthShort() & "\par "
        strRtf = strRtf & "Modelo: \i " & StrModelo(modelo) & " \i0\par"

        strRtf = strRtf & "\par"

        '---------------------------------------------------------------------
        ': Titulo2
        strRtf = strRtf & "\b\fs20 Rodal: " & Titulo & " \b0\par"

        strRtf = strRtf & "\par"

        '---------------------------------------------------------------------
        ': Tabla evolucion

        If tipo = 1 Then
            ' The branches mirror the title branches above, so the title always matches the table.
            ' The two If chains must be changed together when a type is added.
            strRtf = strRtf + BuildTableCD(dvevolucion)
        ElseIf tipo = 2 Then
            strRtf = strRtf + BuildTableCD2(dvevolucion)
        ElseIf tipo = 3 Then
            strRtf = strRtf + BuildTableCD3(dvevolucion)
        End If

        ' Closes the outer document group. Each table builder closes only its own legend group.
        strRtf = strRtf + "}"

        BuildReportCD = strRtf
    End Function

#Region " Table CD "

    ''' <summary>
    ''' Builds the per-diameter-class table: one header row, one row per class that holds at least
    ''' one tree per hectare, and a legend explaining each column.
    ''' </summary>
    Private Function BuildTableCD(ByVal dvevolucion As DataView) As String

        Dim row As DataRowView
        Dim strRtf As String = ""
        Dim x As Short = 0
        Dim width As Short = 0

        ' DEfinicion tabla
        strRtf = "\viewkind4\uc1\trowd\trgaph108\trleft-108"
        strRtf = strRtf + "\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 \trbrdrb\brdrs\brdrw10 "
        strRtf = strRtf + "\trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        For x = 1 To 12
            ' Widths in twips: columns 1, 2, 3, 7 and 10 add 600; 5, 8 and 11 add 700; 4, 6, 9 and
            ' 12 add 800. The edges run 600, 1200, 1800, 2600 … 8300.
            If x = 1 Or x = 2 Or x = 3 Or x = 7 Or x = 10 Then
                width = width + 600
            Else
                If x = 5 Or x = 8 Or x = 11 Then
                    width = width + 700
                Else
                    width = width + 800
                End If
            End If
            strRtf = strRtf & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
        Next x

        ' The fixed \cellx8300 after the loop ends the definition. The 12 labels match the 12 data
        ' cells written for each class row.
        strRtf = strRtf + "\cellx8300\pard\intbl\lang2057\f1\fs16\b CD\cell h\cell N\cell vu\cell G\cell V\cell Ne\cell Ge\cell Ve\cell Np\cell Gp\cell Vp\cell\b0"
        strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"


        ' Todas las columnas
        For Each row In dvevolucion
            ' Classes with fewer than one tree per hectare are skipped, so empty diameter classes
            ' do not produce rows. N must therefore be comparable to a number on every row.
            If row("N") >= 1 Then

                ' DEfinicion de columnas
                strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
                ' Restarts the cumulative edge for this row. The loop below must match the header
                ' loop exactly, or the columns drift out of line.
                width = 0
                For x = 1 To 12
                    If x = 1 Or x = 2 Or x = 3 Or x = 7 Or x = 10 Then
                        width = width + 600
                    Else
                        If x = 5 Or x = 8 Or x = 11 Then
                            width = width + 700
                        Else
                            width = width + 800
                        End If
                    End If
                    strRtf = strRtf & "\cellx" & CStr(width) & _
                    "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

                Next x


                '-------------------------------------------------------------------
                ': DATOS
                strRtf = strRtf + "\cellx8300\pard\intbl\lang2057\f1\fs14 "
                ' The class mark is written as stored. Every other cell is rounded and formatted.
                strRtf = strRtf & ManageNullStr(row("CD")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("h"), 1), "#0.0")) & "\cell "
                ' Tree counts keep one decimal here, for example 152.36 prints "152.4". Fractional
                ' stems per hectare are shown instead of being hidden.
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("N"), 1), "#0.0")) & "\cell "

                ' Unit volume is small per tree, so it keeps four decimals: 0.01234 prints
                ' "0.0123".
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Vu"), 4), "0.0000")) & "\cell "
                ' Basal area and volume per hectare keep three decimals, for example 1.2346 prints
                ' "1.235".
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("G"), 3), "#0.000")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("V"), 3), "#0.000")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ne"), 1), "#0.0")) & "\cell "


                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ge"), 3), "#0.000")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ve"), 3), "#0.000")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Ndc"), 1), "#0.0")) & "\cell "

                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Gdc"), 3), "#0.000")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("Vdc"), 3), "#0.000")) & "\cell "

                strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 " & _
                                  "\trbrdrr\brdrs\brdrw10 "
                strRtf = strRtf + "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
            End If
        Next

        ' Ends the table so the legend is laid out as ordinary paragraphs.
        strRtf = strRtf & "\par"

        '--------------------------------------------------------------------------
        ': Leyenda para el informe
        strRtf = strRtf & "  {\rtf1\ansi\ansicpg1252\deff0\deflang1033\deftab708{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\froman\fcharset0 Times New Roman;}}"
        ' The legend uses \fs12 (6 pt) and an indented bold code followed by a tab and its
        ' meaning. The group closes at the brace below.
        strRtf = strRtf & "\viewkind4\uc1\pard\lang1034\b\f0\fs12   \par"
        strRtf = strRtf & "\b      CD\b0\tab Di\'e1metro marca de clase, en cm\par"
        strRtf = strRtf & "\b      h\b0\tab Altura total del \'e1rbol centro de la clase diam\'e9trica, en m\par"
        strRtf = strRtf & "\b      N\b0\tab N\'famero de pies/ha antes de clara\par"
        strRtf = strRtf & "\b      vu\b0\tab Volumen unitario antes de clara, en m\'b3/ha\par"
        strRtf = strRtf & "\b      G\b0\tab\'c1rea basim\'e9trica antes de clara, en m\'b2/ha \par"
        strRtf = strRtf & "\b      V\b0\tab Volumen antes de clara, en m\'b3/ha\par"
        strRtf = strRtf & "\b      Ne\b0\tab N\'famero de pies/ha extra\'eddos\par"
        strRtf = strRtf & "\b      Ge\b0\tab\'c1rea basim\'e9trica extra\'edda, en m\'b2/ha\par"
        strRtf = strRtf & "\b      Ve\b0\tab Volumen extra\'eddo, en m\'b3/ha\par"
        strRtf = strRtf & "\b      Np\b0\tab N\'famero de pies/ha despu\'e9s de clara\par"
        strRtf = strRtf & "\b      Gp\b0\tab\'c1rea basim\'e9trica despu\'e9s de clara, en m\'b2/ha\par"
        strRtf = strRtf & "\b      Vp\b0\tab Volumen despu\'e9s de clara, en m\'b3/ha\par"

        strRtf = strRtf & "\f1\fs22\par"
        strRtf = strRtf & "}"

        ' Returned without an outer brace. BuildReportCD supplies both the opening group and its
        ' closing brace.
        BuildTableCD = strRtf

    End Function

#End Region

#Region " BuildDesagrega "
    ''' <summary>
    ''' Totals log counts and volumes for three destinations across all diameter classes. It then
    ''' writes a complete RTF document with a header, a four-row table (one row per destination plus
    ''' a total) and a legend. Prices, diameters and lengths are passed in per destination and
    ''' printed as given. Only counts and volumes come from dv.
    ''' </summary>
    Public Function BuildDesagrega(ByVal modelo As Short, ByVal titulo As String, ByVal dv As DataView, ByVal PreD As Single, ByVal PreS As Single, ByVal PreT As Single, ByVal DmD As Single, ByVal DmS As Single, ByVal DmT As Single, ByVal LtD As Single, ByVal LtS As Single, ByVal LtT As Single, ByVal EsN As Boolean, ByVal nombreD As String, ByVal nombreS As String, ByVal nombreT As String) As String
        Dim rtf As String
        Dim V1 As Single
        Dim V2 As Single
        Dim V3 As Single
        Dim dvr As DataRowView
        Dim piesHa As Single
        Dim x As Short
        Dim width As Short
        Dim rtf2 As String
        Dim N1 As Single
        Dim N2 As Single
        Dim N3 As Single

        ' Each row holds per-tree values for one class. Multiplying by trees per hectare gives
        ' per-hectare totals. For example, Trozasde = 2 and N = 150 adds 300 to N1, and Vde = 0.12
        ' adds 18 to V1.
        For Each dvr In dv
            ' EsN picks the standing stand (N) or the removed trees (Ne) as the weight. The same
            ' choice sets the subtitle label later.
            If EsN Then
                piesHa = dvr("N")
            Else
                piesHa = dvr("Ne")
            End If
            ' N1, N2 and N3 and V1, V2 and V3 start at zero as Single locals. An empty view
            ' therefore leaves all six totals at zero.
            N3 = N3 + dvr("TrozasTr") * piesHa
            N1 = N1 + dvr("Trozasde") * piesHa
            N2 = N2 + dvr("Trozassi") * piesHa
            V1 = V1 + dvr("Vde") * piesHa
            V2 = V2 + dvr("Vsi") * piesHa
            V3 = V3 + dvr("Vtr") * piesHa
        Next
        ' Volumes are cut to three decimals here, and these values feed every later percentage and
        ' price. The displayed volumes are rounded again to one decimal.
        V1 = Math.Round(V1, 3)
        V2 = Math.Round(V2, 3)
        V3 = Math.Round(V3, 3)

        ' Math.Round with no digits rounds halves to even: 12.5 becomes 12 and 13.5 becomes 14.
        ' Counts are whole numbers before being printed and summed.
        N1 = Math.Round(N1)
        N2 = Math.Round(N2)
        N3 = Math.Round(N3)

        ' Starts a full RTF preamble. It contains a font table, colour table, stylesheet, document
        ' information and section numbering groups. rtf2 begins as Nothing, which & treats as an
        ' empty string.
        rtf2 = rtf2 & "{\rtf1\ansi\ansicpg1252\uc1\deff0\stshfdbch0\stshfloch0\stshfhich0\stshfbi0\deflang3082\deflangfe3082{\fonttbl{\f0\froman\fcharset0\fprq2{\*\panose 02020603050405020304}Arial;}{\f1\fswiss\fcharset0\fprq2{\*\panose 020b0604020202020204}Arial;}"
        rtf2 = rtf2 & "{\f206\froman\fcharset238\fprq2 Arial;}{\f207\froman\fcharset204\fprq2 Arial;}{\f209\froman\fcharset161\fprq2 Times New Roman Greek;}{\f210\froman\fcharset162\fprq2 Arial;}"
        rtf2 = rtf2 & "{\f211\froman\fcharset177\fprq2 Arial;}{\f212\froman\fcharset178\fprq2 Arial;}{\f213\froman\fcharset186\fprq2 Arial;}{\f214\froman\fcharset163\fprq2 Arial;}"
        rtf2 = rtf2 & "{\f216\fswiss\fcharset238\fprq2 Arial CE;}{\f217\fswiss\fcharset204\fprq2 Arial Cyr;}{\f219\fswiss\fcharset161\fprq2 Arial Greek;}{\f220\fswiss\fcharset162\fprq2 Arial Tur;}{\f221\fswiss\fcharset177\fprq2 Arial;}"
        rtf2 = rtf2 & "{\f222\fswiss\fcharset178\fprq2 Arial (Arabic);}{\f223\fswiss\fcharset186\fprq2 Arial Baltic;}{\f224\fswiss\fcharset163\fprq2 Arial (Vietnamese);}}{\colortbl;\red0\green0\blue0;\red0\green0\blue255;\red0\green255\blue255;\red0\green255\blue0;"
        rtf2 = rtf2 & "\red255\green0\blue255;\red255\green0\blue0;\red255\green255\blue0;\red255\green255\blue255;\red0\green0\blue128;\red0\green128\blue128;\red0\green128\blue0;\red128\green0\blue128;\red128\green0\blue0;\red128\green128\blue0;\red128\green128\blue128;"
        rtf2 = rtf2 & "\red192\green192\blue192;}{\stylesheet{\ql \li0\ri0\widctlpar\aspalpha\aspnum\faauto\adjustright\rin0\lin0\itap0 \fs24\lang1110\langfe3082\cgrid\langnp1110\langfenp3082 \snext0 Normal;}{\*\cs10 \additive \ssemihidden Default Paragraph Font;}{\*"
        rtf2 = rtf2 & "\ts11\tsrowd\trftsWidthB3\trpaddl108\trpaddr108\trpaddfl3\trpaddft3\trpaddfb3\trpaddfr3\tscellwidthfts0\tsvertalt\tsbrdrt\tsbrdrl\tsbrdrb\tsbrdrr\tsbrdrdgl\tsbrdrdgr\tsbrdrh\tsbrdrv "
        rtf2 = rtf2 & "\ql \li0\ri0\widctlpar\aspalpha\aspnum\faauto\adjustright\rin0\lin0\itap0 \fs20\lang1024\langfe1024\cgrid\langnp1024\langfenp1024 \snext11 \ssemihidden Normal Table;}}{\*\rsidtbl \rsid2702126\rsid14504355}{\*\generator Microsoft Word 10.0.2627;}{\info"
        rtf2 = rtf2 & "{\title 1}{\author Autor}{\operator Autor}{\creatim\yr2003\mo9\dy27\hr13\min53}{\revtim\yr2003\mo9\dy27\hr14\min10}{\version1}{\edmins17}{\nofpages1}{\nofwords73}{\nofchars402}{\*\company Ejemplo}{\nofcharsws474}{\vern16437}}"
        ' Page width, height and margins are given in twips. The settings after them are
        ' document-wide layout flags for the reader.
        rtf2 = rtf2 & "\paperw11906\paperh16838\margl1701\margr1701\margt1417\margb1417 \deftab708\widowctrl\ftnbj\aenddoc\hyphhotz425\noxlattoyen\expshrtn\noultrlspc\dntblnsbdb\nospaceforul\formshade\horzdoc\dgmargin\dghspace180\dgvspace180\dghorigin1701\dgvorigin1417\dghshow1"
        rtf2 = rtf2 & "\dgvshow1\jexpand\viewkind1\viewscale75\pgbrdrhead\pgbrdrfoot\splytwnine\ftnlytwnine\htmautsp\nolnhtadjtbl\useltbaln\alntblind\lytcalctblwd\lyttblrtgr\lnbrkrule\nobrkwrptbl\snaptogridincell\allowfieldendsel\wrppunct\asianbrkrule\rsidroot14504355 \fet0"
        rtf2 = rtf2 & "\sectd \linex0\headery708\footery708\colsx708\endnhere\sectlinegrid360\sectdefaultcl\sftnbj {\*\pnseclvl1\pnucrm\pnstart1\pnindent720\pnhang {\pntxta .}}{\*\pnseclvl2\pnucltr\pnstart1\pnindent720\pnhang {\pntxta .}}{\*\pnseclvl3"
        rtf2 = rtf2 & "\pndec\pnstart1\pnindent720\pnhang {\pntxta .}}{\*\pnseclvl4\pnlcltr\pnstart1\pnindent720\pnhang {\pntxta )}}{\*\pnseclvl5\pndec\pnstart1\pnindent720\pnhang {\pntxtb (}{\pntxta )}}{\*\pnseclvl6\pnlcltr\pnstart1\pnindent720\pnhang {\pntxtb (}{\pntxta )}}"
        rtf2 = rtf2 & "{\*\pnseclvl7\pnlcrm\pnstart1\pnindent720\pnhang {\pntxtb (}{\pntxta )}}{\*\pnseclvl8\pnlcltr\pnstart1\pnindent720\pnhang {\pntxtb (}{\pntxta )}}{\*\pnseclvl9\pnlcrm\pnstart1\pnindent720\pnhang {\pntxtb (}{\pntxta )}}\pard\plain "


        ' rtf is still Nothing here, so after this line it is a copy of the preamble built so far.
        ' The header lines are appended to that copy.
        rtf = rtf & rtf2   ' -------- > cabecera .rtf

        rtf = rtf & "\b\f0\fs36 GesMO\lang1034\super\b0\'a9 \lang1033\nosupersub\b\f1\fs36 2.1\par"
        rtf = rtf & "\b\f0\fs12  \'a9 2008 Instituto Forestal Ejemplo\par\par\par"
        ' The title uses the \'hh escape form for its accented letter, unlike the raw characters
        ' in BuildReportCD's titles.
        rtf = rtf & "\b\f0\fs24 INFORME CLASIFICACI\'d3N DE PRODUCTOS\b0\par "
        rtf = rtf & "\fs18 Fecha de la simulaci\'f3n: " & monthShort() & "\par "
        rtf = rtf & "Modelo: " & StrModelo(modelo) & "\par"

        rtf = rtf & "\par"

        ' IIf evaluates both labels and returns one according to EsN. The subtitle therefore says
        ' whether the totals describe standing or removed trees.
        rtf = rtf & "\b\fs20 " & titulo & " " & IIf(EsN, "Masa en pie", "Masa extraída") & " \b0\par"

        rtf = rtf & "\par"
        rtf = rtf & "\par"
        ' This brace closes the header block. It is part of rtf, not of the table written
        ' afterwards.
        rtf = rtf & "}"

        ' Appends all of rtf, including the preamble copy, the header lines and the closing brace,
        ' onto rtf2. The table markup below follows that text.
        rtf2 = rtf2 & rtf

        ' Row-level definition for the header row: single 10-twip borders and 108-twip padding, as
        ' in the other tables.
        rtf2 = rtf2 & "\viewkind4\uc1\trowd\trgaph108\trleft-108"
        rtf2 = rtf2 + "\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 \trbrdrb\brdrs\brdrw10 "
        rtf2 = rtf2 + "\trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        rtf2 = rtf2 & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        width = 0
        ' Every branch here adds 1000, so the eight edges are 1000, 2000 … 8000. The \cellx8000
        ' after the loop repeats the last edge.
        For x = 1 To 8
            If x = 1 Or x = 2 Or x = 3 Or x = 4 Or x = 5 Or x = 6 Or x = 7 Then
                width = width + 1000
            Else
                If x = 4 Or x = 8 Then
                    width = width + 1000
                Else
                    width = width + 800
                End If
            End If
            rtf2 = rtf2 & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x

        ' Cabecera D
        rtf2 = rtf2 + "\cellx8000\pard\intbl\lang2057\f1\fs16\b DESTINO\cell dx\cell Lt\cell Nt\cell Vx\cell Vx%\cell Pu\cell Pt\cell\b0"
        ' Ends the header row and opens the definition for the first destination row.
        rtf2 = rtf2 + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        rtf2 = rtf2 & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        width = 0
        ' The width loop is repeated for each of the four data rows, because each RTF row needs
        ' its own cell layout. All branches again add 1000.
        For x = 1 To 8
            If x = 1 Or x = 2 Or x = 3 Or x = 4 Or x = 5 Or x = 6 Then
                width = width + 1000
            Else
                If x = 4 Or x = 7 Or x = 8 Then
                    width = width + 1000
                Else
                    width = width + 800
                End If
            End If
            rtf2 = rtf2 & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x
        ' \fs14 sets data text to 7 pt, smaller than the 8 pt header labels.
        rtf2 = rtf2 + "\cellx8000\pard\intbl\lang2057\f1\fs14 "

        ' Producto D
        rtf2 = rtf2 & nombreD & "\cell "
        ' Minimum top diameter and log length are printed as passed in. They do not come from dv.
        rtf2 = rtf2 & ManageNullStr(DmD) & "\cell "

        rtf2 = rtf2 & ManageNullStr(LtD) & "\cell "
        ' Log count for this destination, already rounded to a whole number.
        rtf2 = rtf2 & ManageNullStr(N1) & "\cell "
        ' The three-decimal volume is rounded to one decimal for display only.
        rtf2 = rtf2 & ManageNullStr(Math.Round(V1, 1)) & "\cell "
        ' Share of this destination in total volume. For example, V1 = 30, V2 = 50 and V3 = 20
        ' gives 30 * 100 / 100 = 30.0. The three shares add up to about 100 after rounding.
        rtf2 = rtf2 & ManageNullStr(Math.Round(V1 * 100 / (V1 + V2 + V3), 1)) & "\cell "
        rtf2 = rtf2 & ManageNullStr(PreD) & "\cell "
        ' Unit price times volume, using the three-decimal volume. For example, PreD = 40 and V1 =
        ' 30.125 gives 1205.00 even though the volume cell shows 30.1.
        rtf2 = rtf2 & ManageNullStr(Math.Round(PreD * V1, 2)) & "\cell "

        'Cabecera S
        rtf2 = rtf2 + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"

        ' Definicion de columnas
        width = 0
        ' The same eight 1000-twip columns, restated for the second destination row.
        For x = 1 To 8
            If x = 1 Or x = 2 Or x = 3 Or x = 4 Or x = 5 Or x = 6 Then
                width = width + 1000
            Else
                If x = 4 Or x = 7 Or x = 8 Then
                    width = width + 1000
                Else
                    width = width + 800
                End If
            End If
            rtf2 = rtf2 & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x
        rtf2 = rtf2 + "\cellx8000\pard\intbl\lang2057\f1\fs14 "

        ' Producto S
        rtf2 = rtf2 & nombreS & "\cell "
        ' Second destination: the same cell order as the first, with the S-suffixed inputs and V2
        ' and N2.
        rtf2 = rtf2 & ManageNullStr(DmS) & "\cell "
        rtf2 = rtf2 & ManageNullStr(LtS) & "\cell "
        rtf2 = rtf2 & ManageNullStr(N2) & "\cell "
        rtf2 = rtf2 & ManageNullStr(Math.Round(V2, 1)) & "\cell "
        ' Uses the same denominator as the other shares, so all three percentages stay on one
        ' base.
        rtf2 = rtf2 & ManageNullStr(Math.Round(V2 * 100 / (V1 + V2 + V3), 1)) & "\cell "
        rtf2 = rtf2 & ManageNullStr(PreS) & "\cell "
        ' Value of the second destination, calculated from the three-decimal V2.
        rtf2 = rtf2 & ManageNullStr(Math.Round(PreS * V2, 2)) & "\cell "

        ' Cabecera T
        rtf2 = rtf2 + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"

        ' Definicion de columnas
        width = 0
        ' Layout for the third destination row, identical to the others.
        For x = 1 To 8
            If x = 1 Or x = 2 Or x = 3 Or x = 4 Or x = 5 Or x = 6 Then
                width = width + 1000
            Else
                If x = 4 Or x = 7 Or x = 8 Then
                    width = width + 1000
                Else
                    width = width + 800
                End If
            End If
            rtf2 = rtf2 & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x
        rtf2 = rtf2 + "\cellx8000\pard\intbl\lang2057\f1\fs14 "

        ' Producto T
        rtf2 = rtf2 & nombreT & "\cell "
        rtf2 = rtf2 & ManageNullStr(DmT) & "\cell "
        rtf2 = rtf2 & ManageNullStr(LtT) & "\cell "
        ' Third destination: logs N3 and volume V3, with price and size inputs taken from the T
        ' parameters.
        rtf2 = rtf2 & ManageNullStr(N3) & "\cell "
        rtf2 = rtf2 & ManageNullStr(Math.Round(V3, 1)) & "\cell "
        rtf2 = rtf2 & ManageNullStr(Math.Round(V3 * 100 / (V1 + V2 + V3), 1)) & "\cell "
        rtf2 = rtf2 & ManageNullStr(PreT) & "\cell "
        ' Value of the third destination, calculated from the three-decimal V3 and rounded to
        ' cents.
        rtf2 = rtf2 & ManageNullStr(Math.Round(PreT * V3, 2)) & "\cell "

        ' Total
        rtf2 = rtf2 + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"

        ' Definicion de columnas
        width = 0
        ' Layout for the TOTAL row, matching the destination rows so the sums sit under their
        ' columns.
        For x = 1 To 8
            If x = 1 Or x = 2 Or x = 3 Or x = 4 Or x = 5 Or x = 6 Then
                width = width + 1000
            Else
                If x = 4 Or x = 7 Or x = 8 Then
                    width = width + 1000
                Else
                    width = width + 800
                End If
            End If
            rtf2 = rtf2 & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x
        rtf2 = rtf2 + "\cellx8000\pard\intbl\lang2057\f1\fs14 "

        ' Producto TOTAL
        rtf2 = rtf2 & "TOTAL\cell "
        rtf2 = rtf2 & "\cell "
        rtf2 = rtf2 & "\cell "
        ' Counts were rounded before summing, so the total always equals the sum of the three
        ' displayed counts.
        rtf2 = rtf2 & ManageNullStr(N3 + N2 + N1) & "\cell "
        ' Volumes are summed at three decimals and then rounded. Three volumes of 10.04 each show
        ' as 10.0 but total 30.12, which prints as 30.1 rather than 30.0.
        rtf2 = rtf2 & ManageNullStr(Math.Round(V3 + V2 + V1, 1)) & "\cell "
        rtf2 = rtf2 & ManageNullStr("") & "\cell "
        rtf2 = rtf2 & "\cell "
        ' The total value adds the unrounded products, so it can differ by a cent from the sum of
        ' the three rounded price cells.
        rtf2 = rtf2 & ManageNullStr(Math.Round(PreT * V3 + PreS * V2 + PreD * V1, 2)) & "\cell "
        ' Closes the TOTAL row. The trailing \trowd starts a row definition that no cells follow.
        rtf2 = rtf2 & "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        ' The \par after the table separates it from the legend group.
        rtf2 = rtf2 & "    \par"


        ' The legend is a nested group with its own font table. Its formatting ends at the brace
        ' written below.
        rtf2 = rtf2 & " {\rtf1\ansi\ansicpg1252\deff0\deflang3082{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\fswiss\fcharset0 Arial;}}"
        rtf2 = rtf2 & "\viewkind4\uc1\pard\lang1034\b\f0\fs14\par"
        rtf2 = rtf2 & "\b              t\b0\tab Edad de la masa, en a\'f1os\par"
        rtf2 = rtf2 & "\b           dx\b0\tab Di\'e1metro m\'ednimo en punta delgada seg\'fan destinos\lang3082 , en cm\lang1034\par"
        rtf2 = rtf2 & "\b           Lt\b0\tab\lang3082 Longitud de las trozas seg\'fan destinos, en cm\lang1034\par"
        rtf2 = rtf2 & "\b           Nt\b0\tab N\'famero de trozas seg\'fan destinos y total  \par"
        rtf2 = rtf2 & "\b           Vx\b0\tab\lang3082 Volumen total seg\'fan destinos y total, en m\'b3/ha\lang1034\par"
        rtf2 = rtf2 & "\b         Vx%\b0\tab\lang3082 Volumen total relativo seg\'fan destinos, en % \lang1034\par"
        rtf2 = rtf2 & "\b          Pu\b0\tab\lang3082 Precio unitario seg\'fan destinos, en \'80/m\'b3\lang1034\par"
        ' This line uses raw accented characters, while its neighbours use \'hh escapes. Both
        ' forms end up in the same string.
        rtf2 = rtf2 & "\b          Pt\b0\tab\lang3082 Precio total según destinos y precio total de la corta, en \'80/ha \lang1034\par"

        rtf2 = rtf2 & "\b        \lang3082\b0\f1\fs20\par"
        rtf2 = rtf2 & "}"

        ' Unlike the other Build functions, the result holds the whole document, and no outer
        ' brace is added here.
        BuildDesagrega = rtf2
    End Function
#End Region

#Region " Table CD BIOMASA "

    ''' <summary>
    ''' Biomass table per diameter class: N plus five biomass columns for the standing trees, then
    ''' Ne plus the same five columns for the removed trees. Rows with N under 1 are skipped.
    ''' </summary>
    Private Function BuildTableCD2(ByVal dvevolucion As DataView) As String

        Dim row As DataRowView
        Dim strRtf As String = ""
        Dim x As Short = 0
        Dim width As Short = 0

        ' DEfinicion tabla
        strRtf = "\viewkind4\uc1\trowd\trgaph108\trleft-108"
        strRtf = strRtf + "\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 \trbrdrb\brdrs\brdrw10 "
        strRtf = strRtf + "\trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        For x = 1 To 13
            ' Columns 1, 2 and 8 (class, N, Ne) are 500 twips, and the other ten are 700. The
            ' edges run 500, 1000, 1700 … 8500.
            If x = 1 Or x = 2 Or x = 8 Then
                width = width + 500
            Else
                width = width + 700
            End If
            strRtf = strRtf & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
        Next x

        ' Thirteen labels for the thirteen data cells. The first block of biomass names matches
        ' the B… fields, and the second block matches the D… fields.
        strRtf = strRtf + "\cellx8500\pard\intbl\lang2057\f1\fs16\b CD\cell N\cell Wfb\cell Wb27\cell Wb02\cell Wl\cell W\cell Ne\cell Wfbe\cell Wb27e\cell Wb02e\cell Wle\cell We\cell\b0"
        strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"


        ' Todas las columnas
        For Each row In dvevolucion
            ' Same filter as the diameter table. Classes below one tree per hectare are omitted,
            ' not written as zero rows.
            If row("N") >= 1 Then

                ' DEfinicion de columnas
                strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
                width = 0
                For x = 1 To 13
                    If x = 1 Or x = 2 Or x = 8 Then
                        width = width + 500
                    Else
                        width = width + 700
                    End If
                    strRtf = strRtf & "\cellx" & CStr(width) & _
                    "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

                Next x


                '-------------------------------------------------------------------
                ': DATOS
                strRtf = strRtf + "\cellx8500\pard\intbl\lang2057\f1\fs14 "
                strRtf = strRtf & ManageNullStr(row("CD")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("N"), 1), "#0.0")) & "\cell "

                ' These values go through Round2 instead of Math.Round with Format. What they look
                ' like depends on Round2, not on a format pattern.
                strRtf = strRtf & ManageNullStr(Round2(row("Bmadera"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Brgruesas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Brfinas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Baciculas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Btotal"), 3)) & "\cell "

                ' The removed-tree count is rounded to two decimals, while the biomass values use
                ' three.
                strRtf = strRtf & ManageNullStr(Round2(row("Ne"), 2)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Dmadera"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Drgruesas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Drfinas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Daciculas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("Dtotal"), 3)) & "\cell "

                strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 " & _
                                  "\trbrdrr\brdrs\brdrw10 "
                strRtf = strRtf + "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
            End If
        Next

        strRtf = strRtf & "\par"

        '--------------------------------------------------------------------------
        ': Leyenda para el informe
        strRtf = strRtf & "  {\rtf1\ansi\ansicpg1252\deff0\deflang1033\deftab708{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\froman\fcharset0 Times New Roman;}}"
        strRtf = strRtf & "\viewkind4\uc1\pard\lang1034\b\f0\fs12   \par"
        strRtf = strRtf & "\b  CD\b0\tab di\'e1metro marca de clase (cm)\par"
        strRtf = strRtf & "\b  N\b0\tab n\'famero de pies/ha antes de clara\par"
        strRtf = strRtf & "\b  Wfb\b0\tab biomasa de madera y corteza del árbol (t/ha), correspondiente a la parte del tronco y a las ramas que tienen un diámetro mínimo en punta delgada de 7 cm (t/ha).\par"
        strRtf = strRtf & "\b  Wb27\b0\tab biomasa de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 7 cm y mínimo en punta delgada de 2 cm (t/ha).\par"
        strRtf = strRtf & "\b  Wb02\b0\tab biomasa de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 2 cm (t/ha). \par"
        strRtf = strRtf & "\b  Wl\b0\tab biomasa de hojas o acículas del árbol (t/ha). \par"
        strRtf = strRtf & "\b  W\b0\tab biomasa arbórea aérea total del rodal (t/ha).  \par"
        strRtf = strRtf & "\b  Ne\b0\tab n\'famero de pies/ha extraídos.\par"
        strRtf = strRtf & "\b  Wfbe\b0\tab biomasa extraída de madera y corteza del árbol (t/ha), correspondiente a la parte del tronco y a las ramas que tienen un diámetro mínimo en punta delgada de 7 cm (t/ha).\par"
        strRtf = strRtf & "\b  Wb27e\b0\tab biomasa extraída de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 7 cm y mínimo en punta delgada de 2 cm (t/ha).\par"
        strRtf = strRtf & "\b  Wb02e\b0\tab biomasa extraída de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 2 cm (t/ha). \par"
        strRtf = strRtf & "\b  Wle\b0\tab biomasa extraída de hojas o acículas del árbol (t/ha). \par"
        strRtf = strRtf & "\b  We\b0\tab biomasa arbórea aérea total del rodal extraída (t/ha).  \par"

        strRtf = strRtf & "\f1\fs22\par"
        strRtf = strRtf & "}"

        ' Returns the table and legend only. BuildReportCD adds the document header and the
        ' closing brace.
        BuildTableCD2 = strRtf

    End Function

#End Region

#Region " Table CD CARBONO"

    ''' <summary>
    ''' Carbon counterpart of BuildTableCD2. It has the same layout, filter and rounding, and reads
    ''' the CB… fields for standing trees and the CD… fields for removed trees.
    ''' </summary>
    Private Function BuildTableCD3(ByVal dvevolucion As DataView) As String

        Dim row As DataRowView
        Dim strRtf As String = ""
        Dim x As Short = 0
        Dim width As Short = 0

        ' DEfinicion tabla
        strRtf = "\viewkind4\uc1\trowd\trgaph108\trleft-108"
        strRtf = strRtf + "\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 \trbrdrb\brdrs\brdrw10 "
        strRtf = strRtf + "\trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        For x = 1 To 13
            ' Same widths as the biomass table, so the two reports share one column grid ending at
            ' 8500.
            If x = 1 Or x = 2 Or x = 8 Then
                width = width + 500
            Else
                width = width + 700
            End If
            strRtf = strRtf & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
        Next x

        ' Thirteen labels, one for each cell written per row below.
        strRtf = strRtf + "\cellx8500\pard\intbl\lang2057\f1\fs16\b CD\cell N\cell Cfb\cell Cb27\cell Cb02\cell Cl\cell C\cell Ne\cell Cfbe\cell Cb27e\cell Cb02e\cell Cle\cell Ce\cell\b0"
        strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"


        ' Todas las columnas
        For Each row In dvevolucion
            ' Rows below one tree per hectare are skipped, the same as in the other class tables.
            If row("N") >= 1 Then

                ' DEfinicion de columnas
                strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
                width = 0
                For x = 1 To 13
                    If x = 1 Or x = 2 Or x = 8 Then
                        width = width + 500
                    Else
                        width = width + 700
                    End If
                    strRtf = strRtf & "\cellx" & CStr(width) & _
                    "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

                Next x


                '-------------------------------------------------------------------
                ': DATOS
                strRtf = strRtf + "\cellx8500\pard\intbl\lang2057\f1\fs14 "
                strRtf = strRtf & ManageNullStr(row("CD")) & "\cell "
                strRtf = strRtf & ManageNullStr(Format(Math.Round(row("N"), 1), "#0.0")) & "\cell "

                ' Carbon values use three decimals through Round2, the same as the biomass values.
                strRtf = strRtf & ManageNullStr(Round2(row("CBmadera"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CBrgruesas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CBrfinas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CBaciculas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CBtotal"), 3)) & "\cell "

                ' Removed trees per hectare use two decimals, matching the biomass table.
                strRtf = strRtf & ManageNullStr(Round2(row("Ne"), 2)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CDmadera"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CDrgruesas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CDrfinas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CDaciculas"), 3)) & "\cell "
                strRtf = strRtf & ManageNullStr(Round2(row("CDtotal"), 3)) & "\cell "

                strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 " & _
                                  "\trbrdrr\brdrs\brdrw10 "
                strRtf = strRtf + "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
            End If
        Next

        strRtf = strRtf & "\par"

        '--------------------------------------------------------------------------
        ': Leyenda para el informe
        strRtf = strRtf & "  {\rtf1\ansi\ansicpg1252\deff0\deflang1033\deftab708{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\froman\fcharset0 Times New Roman;}}"
        strRtf = strRtf & "\viewkind4\uc1\pard\lang1034\b\f0\fs12   \par"
        strRtf = strRtf & "\b  CD\b0\tab di\'e1metro marca de clase (cm)\par"
        strRtf = strRtf & "\b  N\b0\tab n\'famero de pies/ha antes de clara\par"
        strRtf = strRtf & "\b  Cfb\b0\tab carbono de madera y corteza del árbol (t/ha), correspondiente a la parte del tronco y a las ramas que tienen un diámetro mínimo en punta delgada de 7 cm (t/ha).\par"
        strRtf = strRtf & "\b  Cb27\b0\tab carbono de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 7 cm y mínimo en punta delgada de 2 cm (t/ha).\par"
        strRtf = strRtf & "\b  Cb02\b0\tab carbono de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 2 cm (t/ha). \par"
        strRtf = strRtf & "\b  Cl\b0\tab carbono de hojas o acículas del árbol (t/ha). \par"
        strRtf = strRtf & "\b  C\b0\tab carbono arbóreo aéreo total del rodal (t/ha).  \par"
        strRtf = strRtf & "\b  Ne\b0\tab n\'famero de pies/ha extraídos.\par"
        strRtf = strRtf & "\b  Cfbe\b0\tab carbono extraído de madera y corteza del árbol (t/ha), correspondiente a la parte del tronco y a las ramas que tienen un diámetro mínimo en punta delgada de 7 cm (t/ha).\par"
        strRtf = strRtf & "\b  Cb27e\b0\tab carbono extraído de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 7 cm y mínimo en punta delgada de 2 cm (t/ha).\par"
        strRtf = strRtf & "\b  Cb02e\b0\tab carbono extraído de madera y corteza de las ramas del árbol que tienen un diámetro máximo en punta gruesa de 2 cm (t/ha). \par"
        strRtf = strRtf & "\b  Cle\b0\tab carbono extraído de hojas o acículas del árbol (t/ha). \par"
        strRtf = strRtf & "\b  Ce\b0\tab carbono arbóreo aéreo total del rodal extraído (t/ha).  \par"

        strRtf = strRtf & "\f1\fs22\par"
        strRtf = strRtf & "}"

        ' Table and legend only. The caller supplies the surrounding document group.
        BuildTableCD3 = strRtf

    End Function

#End Region

#Region " BuildReportVAN "
    ''' <summary>
    ''' Writes the header, a sensitivity block, the rate, VAN and TIR lines, and the cash-flow table
    ''' from BuildTableVAN. Van, Tir and Interes are printed verbatim. The three sensitivity strings
    ''' are converted to numbers first.
    ''' </summary>
    Public Function BuildReportVAN(ByVal tipo As Short, ByVal dvevolucion As DataView, ByVal modelo As String, ByVal Titulo As String, ByVal Van As String, ByVal Tir As String, ByVal Interes As String, ByVal SenGastos As String, ByVal SenIngMad As String, ByVal SenOtrosIng As String) As String
        Dim strRtf As String

        '---------------------------------------------------------------------
        ' RTF HEADER

        strRtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033\deflangfe1033" & _
            "{\fonttbl{\f0\fswiss\fcharset0 Arial;}}"


        '---------------------------------------------------------------------
        ' TEXTO

        strRtf = strRtf + "{\*\generator ReportGenerator " & GetVersion() & ";}" & _
            "\viewkind2\uc1\pard"


        '---------------------------------------------------------------------
        ' HEADER

        strRtf = strRtf + "\b\f0\fs36 GesMO\lang1034\super\b0\'a9 \lang1033\nosupersub\b\f1\fs36 2.1\par"
        strRtf = strRtf + "\b\f0\fs12  \'a9 2008 Instituto Forestal Ejemplo\par\par\par"

        ': Titulo
        strRtf = strRtf & "\b\f0\fs24 INFORME CÁLCULO VAN Y TIR \par "
        strRtf = strRtf & "\fs18 Fecha de la simulaci\'f3n: " & monthShort() & "\par "
        strRtf = strRtf & "Modelo: \i " & StrModelo(modelo) & " \i0\par"

        strRtf = strRtf & "\par"

        '---------------------------------------------------------------------
        ': Titulo2
        strRtf = strRtf & "\b\fs20 Rodal:" & Titulo & " \b0\par"

        strRtf = strRtf & "\par"
        strRtf = strRtf & "\par"
        strRtf = strRtf & "\fs16 ANÁLISIS DE SENSIBILIDAD\b0\par"
        ' CSng parses the text using the current culture and throws InvalidCastException on
        ' non-numeric input, so each sensitivity argument must be a number in string form. The
        ' converted value goes to ConSigno, and the "%" is appended after its result.
        strRtf = strRtf & "\fs14 Gastos: \b " & ConSigno(CSng(SenGastos)) & "% \b0\par"
        strRtf = strRtf & "\fs14 Ingresos madereros: \b " & ConSigno(CSng(SenIngMad)) & "% \b0\par"
        strRtf = strRtf & "\fs14 Otros ingresos: \b " & ConSigno(CSng(SenOtrosIng)) & "% \b0\par"
        strRtf = strRtf & "\par"
        strRtf = strRtf & "\par"
        ' The rate and the two results are inserted exactly as received, with no rounding or
        ' number formatting here.
        strRtf = strRtf & "\fs14 Tipo de interés (%): \b " & Interes & " \b0\par"
        strRtf = strRtf & "\fs14 VAN (€/ha): \b " & Van & " \b0\par"
        strRtf = strRtf & "\fs14 TIR (%): \b " & Tir & " \b0\par"


        strRtf = strRtf & "\par"
        strRtf = strRtf & "\par"


        '---------------------------------------------------------------------
        ': Tabla evolucion
        strRtf = strRtf + BuildTableVAN(dvevolucion, Van)

        ' Closes the outer group. BuildTableVAN returns its legend group already closed.
        strRtf = strRtf + "}"

        BuildReportVAN = strRtf
    End Function

#Region " Table VAN"

    ''' <summary>
    ''' One row per cash-flow entry in view order, with signs taken from the Gasto flag, followed by
    ''' a TOTAL row that shows the van string. A legend group ends the table.
    ''' </summary>
    Private Function BuildTableVAN(ByVal dvevolucion As DataView, ByVal van As String) As String

        Dim row As DataRowView
        Dim strRtf As String = ""
        Dim x As Short = 0
        Dim width As Short = 0
        Dim sign1 As String
        Dim sign2 As String

        ' DEfinicion tabla
        strRtf = "\viewkind4\uc1\trowd\trgaph108\trleft-108"
        strRtf = strRtf + "\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 \trbrdrb\brdrs\brdrw10 "
        strRtf = strRtf + "\trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        ' Definicion de columnas
        For x = 1 To 5
            ' Fixed widths for five columns: 1160, 1500, 3000, 1400 and 1600. The edges are 1160,
            ' 2660, 5660, 7060 and 8660, and the last matches the \cellx8660 that follows.
            If x = 1 Then
                width = width + 1160
            ElseIf x = 2 Then
                width = width + 1500
            ElseIf x = 3 Then
                width = width + 3000
            ElseIf x = 4 Then
                width = width + 1400
            ElseIf x = 5 Then
                width = width + 1600
            Else
                width = width + 535
            End If
            strRtf = strRtf & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x

        ' The five header labels contain raw accented characters and a currency sign. They pass
        ' through unchanged in the returned string.
        strRtf = strRtf + "\cellx8660\pard\intbl\lang2057\f1\fs16\b Año inicial\cell Duración (años)\cell Concepto\cell Valor (€/ha)\cell Valor actual (€/ha)\cell\b0"
        strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
         "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"


        ' Todas las columnas
        For Each row In dvevolucion

            '------------------------------------------------------------
            ' Columnas

            strRtf = strRtf & "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
            ' Restarts the cumulative edge so each row reuses the same five boundaries.
            width = 0
            For x = 1 To 5
                If x = 1 Then
                    width = width + 1160
                ElseIf x = 2 Then
                    width = width + 1500
                ElseIf x = 3 Then
                    width = width + 3000
                ElseIf x = 4 Then
                    width = width + 1400
                ElseIf x = 5 Then
                    width = width + 1600
                Else
                    width = width + 535
                End If
                strRtf = strRtf & "\cellx" & CStr(width) & _
                "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

            Next x


            '-------------------------------------------------------------------
            ': DATOS

            sign1 = "+"
            ' The sign strings are reset for every row, so the previous row's choice never carries
            ' over.
            sign2 = ""
            ' Expenses get "-" before the nominal value and no sign on the discounted value. Other
            ' rows get "+" on both. For example, an expense of 120.5 prints "-120.50", and an
            ' income with Flujo 80 prints "+80.00" in the last column.
            If row("Gasto") = True Then
                sign1 = "-"
            Else
                sign2 = "+"
            End If

            strRtf = strRtf + "\cellx8660\pard\intbl\lang2057\f1\fs14 "
            strRtf = strRtf & ManageNullStr(row("Edad")) & "\cell "
            strRtf = strRtf & ManageNullStr(row("Periodo")) & "\cell "
            strRtf = strRtf & ManageNullStr(row("Concepto")) & "\cell "
            ' The nominal amount is rounded to cents, and "#0.00" keeps a leading zero: 0.5 prints
            ' "0.50".
            strRtf = strRtf & sign1 & ManageNullStr(Format(Math.Round(row("Cantidad2"), 2), "#0.00")) & "\cell "
            ' The discounted amount is formatted the same way, with sign2 prepended.
            strRtf = strRtf & sign2 & ManageNullStr(Format(Math.Round(row("Flujo"), 2), "#0.00")) & "\cell "

            strRtf = strRtf + "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 " & _
                              "\trbrdrr\brdrs\brdrw10 "
            strRtf = strRtf + "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"
        Next
        ' Renglon total
        strRtf = strRtf + "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "
        ' The TOTAL row repeats the column grid so its last cell sits under the present-value
        ' column.
        width = 0
        For x = 1 To 5
            If x = 1 Then
                width = width + 1160
            ElseIf x = 2 Then
                width = width + 1500
            ElseIf x = 3 Then
                width = width + 3000
            ElseIf x = 4 Then
                width = width + 1400
            ElseIf x = 5 Then
                width = width + 1600
            Else
                width = width + 535
            End If
            strRtf = strRtf & "\cellx" & CStr(width) & _
            "\clbrdrl\brdrw10\brdrs\clbrdrt\brdrw10\brdrs\clbrdrr\brdrw10\brdrs\clbrdrb\brdrw10\brdrs "

        Next x


        ' \fs15 is 7.5 pt, a half-point larger than the data rows.
        strRtf = strRtf + "\cellx8660\pard\intbl\lang2057\f1\fs15 "
        strRtf = strRtf & "TOTAL\cell "
        strRtf = strRtf & "\cell "
        strRtf = strRtf & "\cell "
        strRtf = strRtf & "\cell "
        ' The van string is placed as given, so the total shows the same text as the VAN line in
        ' the header.
        strRtf = strRtf & van & "\cell "
        strRtf = strRtf & "\row\trowd\trgaph108\trleft-108\trbrdrl\brdrs\brdrw10 \trbrdrt\brdrs\brdrw10 \trbrdrr\brdrs\brdrw10 " & _
            "\trbrdrb\brdrs\brdrw10 \trpaddl108\trpaddr108\trpaddfl3\trpaddfr3"


        ' Ends the table before the legend group.
        strRtf = strRtf & "\par"

        '--------------------------------------------------------------------------
        ': Leyenda para el informe
        strRtf = strRtf & "  {\rtf1\ansi\ansicpg1252\deff0\deflang1033\deftab708{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\froman\fcharset0 Times New Roman;}}"
        ' This legend group holds only a blank paragraph and a font change. No column definitions
        ' are written for this table.
        strRtf = strRtf & "\viewkind4\uc1\pard\lang1034\b\f0\fs12   \par"

        strRtf = strRtf & "\f1\fs22\par"
        strRtf = strRtf & "}"

        ' Returned without an outer brace. BuildReportVAN adds it after appending this text.
        BuildTableVAN = strRtf

    End Function

#End Region

#End Region

End Module
