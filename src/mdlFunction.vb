Module mdlFunction
    '------------------------------------------------------------------------------------
    Public Sub BirthPart(ByVal Line As String)

        ' Expects at least seven characters: an era code, then two digits each for year, month and
        ' day. For example "4120315" gives "4", "12", "03", "15". Shorter input throws.
        aryBirth(idxNengo) = Line.Substring(0, 1)
        aryBirth(idxYear) = Line.Substring(1, 2)
        aryBirth(idxMonth) = Line.Substring(3, 2)
        aryBirth(idxDay) = Line.Substring(5, 2)

    End Sub

    '------------------------------------------------------------------------------------
    Public Sub sexChangeN(ByVal change As String)
        Select Case change
            Case "1"
                strSex = "男"
            Case "2"
                strSex = "女"
            Case Else
                strSex = ""
        End Select
    End Sub
    Public Sub sexChangeS(ByVal change As String)
        ' Stores "1" or "2" as text. Any other non-empty value becomes "ERROR".
        Select Case change
            Case "男"
                strSex = 1
            Case "女"
                strSex = 2
            Case ""
                strSex = ""
            Case Else
                strSex = "ERROR"
        End Select
    End Sub

    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' Opens a file or folder with the program the shell associates with it. Mono on Linux has no
    ''' such shell and throws for a document, so there xdg-open opens it; a path that does not
    ''' exist throws on both.
    ''' </summary>
    Public Sub ShellOpen(ByVal strPath As String)
        If Environment.OSVersion.Platform <> PlatformID.Unix Then
            Process.Start(strPath)
        ElseIf System.IO.File.Exists(strPath) Or System.IO.Directory.Exists(strPath) Then
            Process.Start("xdg-open", """" & System.IO.Path.GetFullPath(strPath) & """")
        Else
            Throw New System.IO.FileNotFoundException(strPath)
        End If
    End Sub

    '------------------------------------------------------------------------------------
    ''' <summary>
    ''' Joins the fields with commas into one CSV line. A field that holds a comma or a double quote
    ''' is put in double quotes, its own quotes doubled, so that TextFieldParser reads it back as
    ''' one field. For example {"1", "a,b"} gives 1,"a,b".
    ''' </summary>
    Public Function CsvJoin(ByVal aryData As Object) As String
        Dim aryField(UBound(aryData)) As String
        For i As Integer = 0 To UBound(aryData)
            aryField(i) = Convert.ToString(aryData(i))
            If aryField(i).IndexOfAny(New Char() {","c, """"c}) <> -1 Then
                aryField(i) = """" & aryField(i).Replace("""", """""") & """"
            End If
        Next
        Return Join(aryField, ",")
    End Function

    '------------------------------------------------------------------------------------
End Module
