''' <summary>
''' Shared helpers for the rest of the program: taking the file name from a path, building the
''' machine-wide data folder path, turning database DBNull values into defaults, reading version and
''' product name from the running assembly's file version info, and formatting today's date. Each
''' helper stands alone, and the date helpers read Now on every call.
''' </summary>
Module Common

    Function NombrePath(ByVal path As String) As String
        Dim sufijo As String
        Dim i, n As Short
        n = Len(path)

        ' Grows the suffix from the right, so the first separator found is the last one:
        ' "C:\a\b.txt" and "/a/b.txt" give "b.txt". With no separator, or an empty path, Nothing
        ' is returned.
        For i = 1 To n Step 1

            sufijo = Microsoft.VisualBasic.Right(path, i)

            If Mid(sufijo, 1, 1) = "\" Or Mid(sufijo, 1, 1) = "/" Then
                ' Drops the separator itself: for "/a/b.txt" the hit comes at i = 6 ("/b.txt"), so
                ' the last 5 characters, "b.txt", are returned.
                Return Microsoft.VisualBasic.Right(path, i - 1)
            End If

        Next

    End Function

    Public Function AppPath(Optional ByVal backSlash As Boolean = False) As String
        ' The path already ends with "\", so passing True appends a second one.
        AppPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\VELMERIX\GesMO\"

        If backSlash = True Then AppPath &= "\"

    End Function

    Public Function ManageNullStr(ByVal aValue As Object) As String
        If IsDBNull(aValue) Then
            Return String.Empty
        Else
            Return CStr(aValue)
        End If
    End Function

    Public Function ManageNullLng(ByVal aValue As Object) As Long
        If IsDBNull(aValue) Then
            Return 0
        Else
            ' Only DBNull becomes 0; any other value goes through CLng, which rounds fractions to
            ' the nearest even integer on ties, so 2.5 gives 2.
            Return CLng(aValue)
        End If
    End Function

    Function GetVersion() As String
        Dim fiAssemblyInfo As FileVersionInfo
        fiAssemblyInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)

        ' Joins the four file version parts, for example 1.2.0.15.
        GetVersion = fiAssemblyInfo.FileMajorPart & "." & fiAssemblyInfo.FileMinorPart & "." & fiAssemblyInfo.FileBuildPart & "." & fiAssemblyInfo.FilePrivatePart
    End Function

    Function GetTitle() As String
        Dim fiAssemblyInfo As FileVersionInfo
        fiAssemblyInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)

        GetTitle = fiAssemblyInfo.ProductName
    End Function

    Public Function MonthShort2() As String
        ' No zero padding: day 5 of month 3 gives "5/3/" plus the two-digit year.
        MonthShort2 = Now.Day & "/" & Now.Month & "/" & ShortYear()
    End Function

    Public Function MonthShort() As String
        ' Pads to fixed width: day 5 of month 3 gives "05/03/" plus the four-digit year.
        MonthShort = Now.Day.ToString("00") & "/" & Now.Month.ToString("00") & "/" & Now.Year.ToString("0000")
    End Function

    Public Function ShortMonth() As String
        If Now.Month = 1 Then
            Return "ENE"
        ElseIf Now.Month = 2 Then
            Return "FEB"
        ElseIf Now.Month = 3 Then
            Return "MAR"
        ElseIf Now.Month = 4 Then
            Return "ABR"
        ElseIf Now.Month = 5 Then
            Return "MAY"
        ElseIf Now.Month = 6 Then
            Return "JUN"
        ElseIf Now.Month = 7 Then
            Return "JUL"
        ElseIf Now.Month = 8 Then
            Return "AGO"
        ElseIf Now.Month = 9 Then
            Return "SEP"
        ElseIf Now.Month = 10 Then
            Return "OCT"
        ElseIf Now.Month = 11 Then
            Return "NOV"
        ElseIf Now.Month = 12 Then
            Return "DIC"
        End If
    End Function

    Public Function ShortYear() As String
        Dim strYear As String = Now.Year
        ' Keeps characters 3 and 4 of the year, so 2031 gives "31".
        Return strYear.Substring(2, 2)
    End Function

End Module
