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
            Case 1
                strSex = "男"
            Case 2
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
End Module
