' Lets the user pick the handling year-month and then hands control to the main menu. On load it
' proposes the newest numeric subdirectory of the data directory, which it splits into a one-digit
' era code, a two-digit year and a two-digit month. It also creates the era master if it is absent
' and fills the era, year and month lists. Changing the era derives the year and month again from
' that era's directories, or from the previous era's. OK checks the choice, builds the file names
' from the user master, warns about existing output and hides this form for the main menu.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Public Class frmToriatukaiYM
    ''' <summary>
    ''' Stays False until Load finishes, so the Text assignments Load makes to cmbWareki do not run
    ''' the era handler's directory lookup or its messages.
    ''' </summary>
    Dim flgForm As Boolean = False

    Private Sub frmToriatukaiYM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProcName As String = "(frmToriatukaiYM_Load)"

        ' KeyPreview lets the form's KeyDown handler see Enter before the focused combo box does,
        ' and the Enter-to-next-control navigation at the end depends on this.
        Me.KeyPreview = True

        Try
            ' Directory names are read as five digits: era code, year and month. For example,
            ' "41203" is era 4, year 12, month 03.
            Dim dirs() As String = Directory.GetDirectories(CST_DATA_DIR)
            '③請求年月ボタンのディフォルトは請求ディレクトリ内にある年月名称の
            'ディレクトリの内、最新の月をセットする

            Dim strMax As String = 0
            Dim strYM As String
            ' strMax starts as the string "0". Names are compared as strings, which for
            ' equal-length digit names orders them like numbers, so "41203" wins over "41112".
            If dirs.Length = 0 Then
                cmbWareki.Text = ""
                cmbYear.Text = ""
                cmbMonth.Text = ""
            Else
                For ii As Integer = 0 To dirs.Length - 1
                    strYM = Path.GetFileName(dirs(ii))

                    ' Names that are not numeric fall into the empty Then branch and are skipped.
                    If IsNumeric(strYM) = False Then
                        '①数値であれば処理する
                    ElseIf strYM > strMax Then
                        strMax = strYM
                    End If
                Next

                ' Comparing "0" with 0 converts the string to a number, so this is true only when
                ' no numeric directory was found.
                If strMax = 0 Then
                    cmbWareki.Text = ""
                    cmbYear.Text = ""
                    cmbMonth.Text = ""
                    cmbWareki.TabIndex = 0
                Else
                    ' "41203" yields era "4", year "12" and month "03".
                    cmbWareki.Text = strMax.Substring(0, 1)
                    cmbYear.Text = strMax.Substring(1, 2)
                    cmbMonth.Text = strMax.Substring(3, 2)
                End If
            End If

            '①年号ＭＳＴの有無を確認する、なければ作成する。
            If File.Exists(CST_MST_DIR & strNengoMST) = False Then
                ' The master is written only when it is missing; an existing file is kept.
                ' Encoding.Default is also what the parser below uses to read it back.
                Dim sw As New StreamWriter(CST_MST_DIR & strNengoMST, False, System.Text.Encoding.Default)
                sw.WriteLine("コード番号,年号名")
                sw.WriteLine("1,明治")
                sw.WriteLine("2,大正")
                sw.WriteLine("3,昭和")
                sw.WriteLine("4,平成")

                sw.Close()
                sw.Dispose()
            End If

            '②年号ＭＳＴから年号コードを取込む
            Dim cParser As New TextFieldParser(CST_MST_DIR & strNengoMST, System.Text.Encoding.Default)

            cParser.TextFieldType = FieldType.Delimited
            cParser.SetDelimiters(",")
            Dim records() As String

            ' The header row is skipped before any fields are parsed.
            cParser.ReadLine()      'ヘッダー行は読み飛ばし

            While Not cParser.EndOfData
                records = cParser.ReadFields()
                ' The code field is compared numerically with 3, so only codes above 3 enter the
                ' era list. With the default master written above, that is just "4".
                If records(idxRCodeNo) > 3 Then cmbWareki.Items.Add(records(idxRCodeNo))
            End While

            cParser.Close()
            cParser.Dispose()

            ' Year choices around the proposed year: none if it is empty, "01" and "02" for "01",
            ' and "11", "12", "13" for "12". Arithmetic on the text turns it into a number, so
            ' each result is padded back to two digits.
            If cmbYear.Text = "" Then
            ElseIf cmbYear.Text = "01" Then
                cmbYear.Items.Add(cmbYear.Text)
                cmbYear.Items.Add((cmbYear.Text + 1).ToString.PadLeft(2, "0"))
            Else
                cmbYear.Items.Add((cmbYear.Text - 1).ToString.PadLeft(2, "0"))
                cmbYear.Items.Add(cmbYear.Text)
                cmbYear.Items.Add((cmbYear.Text + 1).ToString.PadLeft(2, "0"))
            End If

            cmbMonth.Items.Add("01")
            cmbMonth.Items.Add("02")
            cmbMonth.Items.Add("03")
            cmbMonth.Items.Add("04")
            cmbMonth.Items.Add("05")
            cmbMonth.Items.Add("06")
            cmbMonth.Items.Add("07")
            cmbMonth.Items.Add("08")
            cmbMonth.Items.Add("09")
            cmbMonth.Items.Add("10")
            cmbMonth.Items.Add("11")
            cmbMonth.Items.Add("12")

            ' Set only after every programmatic text assignment above, so the era handler ignores
            ' them.
            flgForm = True
            btnOK.Select()

        Catch ex As Exception
            ' On any load failure the logon form is shown again and this form is hidden before the
            ' error appears.
            frmLogon.Show()
            Me.Hide()
            MessageBox.Show(ex.Message, ProcName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ProcName As String = "(btnOK)"
        Dim parser As TextFieldParser = Nothing
        Try
            ' Read before validation; whether it is empty decides below if directories must be
            ' created.
            Dim dirs() As String = Directory.GetDirectories(CST_DATA_DIR)
            Dim resDialog As DialogResult

            strToriG = cmbWareki.Text
            ' PadLeft turns "3" into "03". An empty entry becomes two spaces, which the Trim
            ' checks below treat as blank.
            strToriYY = cmbYear.Text.PadLeft(2, "0")
            strToriMM = cmbMonth.Text.PadLeft(2, "0")

            strToriGYY = strToriG & strToriYY.PadLeft(2, "0")
            ' Era "4", year "12" and month "03" give "41203", the same directory-name form that
            ' Load reads back.
            strToriGYM = strToriG & strToriYY & strToriMM

            '和暦のエラーチェック
            If strToriG.Trim(Space(1)) = "" Then
                MessageBox.Show("和暦を入力してください。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf strToriYY.Trim(Space(1)) = "" Or strToriYY = "00" Then
                MessageBox.Show("年を入力してください。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf strToriMM = "00" Or strToriMM > "12" Then
                MessageBox.Show("月は1～12を選択してください。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cmbMonth.Focus()

            Else
                '対象ディレクトリが存在しなければ、申請書WK用に作成する.
                If dirs.Length = 0 Then
                    ' Creation runs only when the data directory has no subdirectories at all.
                    If Not Directory.Exists(CST_DATA_DIR) Then
                        Directory.CreateDirectory(CST_DATA_DIR)
                    End If
                    If Not Directory.Exists(CST_DATA_DIR & strToriGYM & "\") Then
                        Directory.CreateDirectory(CST_DATA_DIR & strToriGYM & "\")
                    End If
                End If

                'FDファイル名の生成
                parser = New TextFieldParser(CST_MST_DIR & strUserMST, System.Text.Encoding.Default)
                Dim strIryoCodeSub As String

                parser.TextFieldType = FieldType.Delimited  '区切り文字形式を指定
                parser.SetDelimiters(",")                   '区切り文字を","とする

                parser.ReadLine()                          'ヘッダ行は読み飛ばす
                ' Only the first data row of the user master is read. Its code field loses its
                ' first three characters, and "J" is prefixed to form the file stem.
                strIryoCodeSub = parser.ReadFields()(idxUIryoCode).Substring(3)
                parser.Close()
                parser.Dispose()

                strMeisaiFDFile = "J" & strIryoCodeSub

                '請求対象月の申請書MSTファイル名の取得

                strSinseisyoMST = "VALLEDOR_" & strToriGYM & "_" & strMeisaiFDFile & ".csv"
                ' The application-form CSV and its backup share the year-month and the "J" stem,
                ' built before ".txt" is appended to the FD name.
                strSinseisyoMST_BK = "VALLEDOR_" & strToriGYM & "_" & strMeisaiFDFile & "_BK.csv"
                strMeisaiFDFile = strMeisaiFDFile & ".txt"

                ' An FD text file in the month directory means the month was already billed. No
                ' keeps this form open, and Yes still moves on to the main menu.
                If File.Exists(CST_DATA_DIR & strToriGYM & "\" & strMeisaiFDFile) = True Then
                    resDialog = MessageBox.Show("""" & strToriGYM & """取扱年月分の申請書ファイルは、すでに国保連合会へ請求済みです。", _
                                                "注意", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    If resDialog = DialogResult.No Then
                        Exit Sub
                    Else
                        frmMainMenu.Show()
                        Me.Hide()
                    End If

                Else
                    ' An existing CSV only triggers a notice; the flow afterwards is the same.
                    If File.Exists(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST) = True Then
                        MessageBox.Show("申請書ファイルは既に存在するため、追加書き込みです。", "追加確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    frmMainMenu.Show()
                    Me.Hide()
                End If
            End If
        Catch ex As Exception
            ' parser is still Nothing if the failure came before it was opened, so the user master
            ' handle is closed only when it exists.
            If parser IsNot Nothing Then parser.Close()
            MessageBox.Show(ex.Message, ProcName, _
                   MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmToriatukaiYM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form ends the application. Moving on uses Hide, which does not raise
        ' FormClosing. A close that the exit itself makes does not exit again: Mono, unlike
        ' .NET, would recurse until the stack overflows.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Sub cmbWareki_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbWareki.TextChanged
        ' Does nothing until Load has set flgForm.
        If flgForm = True Then
            Dim Toriatukai As String = cmbWareki.Text
            Dim dirs() As String = Directory.GetDirectories(CST_DATA_DIR)
            Dim strMax As String = 0
            Dim strYM As String

            If cmbWareki.Text = "" Then
            ElseIf dirs.Length = 0 Then
                ' This is a string comparison with "4": "1" to "3" are rejected, and so is a
                ' longer text such as "10" that sorts below "4".
                If Toriatukai < "4" Then
                    MessageBox.Show("平成以降のデータのみ登録可能です。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' With no directories at all, an early era is cleared rather than forced to
                    ' "4".
                    cmbWareki.Text = ""
                Else

                End If
            Else
                If Toriatukai < "4" Then
                    MessageBox.Show("平成以降のデータのみ登録可能です。", "登録エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Assigning "4" raises TextChanged again. The nested run does the era-4 lookup
                    ' and fills year and month, and then this outer run exits.
                    cmbWareki.Text = "4"
                    Exit Sub
                Else
                    For ii As Integer = 0 To dirs.Length - 1
                        strYM = Path.GetFileName(dirs(ii))

                        ' Only numeric names are months, as in the fallback below: a copy such
                        ' as "50812 copy" would sort above them.
                        If IsNumeric(strYM) AndAlso strYM.Substring(0, 1) = Toriatukai Then
                            If strMax < strYM Then
                                strMax = strYM
                            End If
                        End If
                    Next

                    Dim strYY As String

                    ' No directory exists for this era, so year "01" is assumed and the month
                    ' comes from the newest directory of the previous era code.
                    If strMax = 0 Then
                        For ii As Integer = 0 To dirs.Length - 1
                            strYM = Path.GetFileName(dirs(ii))

                            If IsNumeric(strYM) Then
                                ' Toriatukai - 1 is numeric ("5" gives 4), and the one-character
                                ' prefix is compared with it as a number.
                                If strYM.Substring(0, 1) = Toriatukai - 1 Then
                                    If strMax < strYM Then
                                        strMax = strYM
                                    End If
                                End If
                            End If
                        Next

                        cmbYear.Text = "01"
                        cmbYear.Items.Clear()
                        cmbYear.Items.Add("01")
                        cmbYear.Items.Add("02")

                        If strMax = 0 Then
                            ' Neither era has a directory, so the month falls back to the previous
                            ' calendar month from the system clock.
                            cmbMonth.Text = (Month(Now()) - 1).ToString.PadLeft(2, "0")
                        Else
                            cmbMonth.Text = strMax.Substring(3, 2)
                        End If
                    Else
                        ' Same year-list rule as Load: "12" offers "11", "12" and "13", while "01"
                        ' offers "01" and "02".
                        strYY = strMax.Substring(1, 2)
                        cmbYear.Text = strYY
                        cmbYear.Items.Clear()
                        If strYY = "01" Then
                            cmbYear.Items.Add(strYY)
                            cmbYear.Items.Add((strYY + 1).ToString.PadLeft(2, "0"))
                        Else
                            cmbYear.Items.Add((strYY - 1).ToString.PadLeft(2, "0"))
                            cmbYear.Items.Add(strYY)
                            cmbYear.Items.Add((strYY + 1).ToString.PadLeft(2, "0"))
                        End If

                        cmbMonth.Text = strMax.Substring(3, 2)
                    End If
                End If
            End If
        Else
        End If
    End Sub

    Private Sub cmbWareki_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbWareki.KeyPress
        ' Only digits and Backspace reach the era box; any other key is marked handled and
        ' dropped.
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbYear_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbYear.KeyPress
        ' Same digit-only filter for the year box.
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbMonth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress
        ' Same digit-only filter for the month box.
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmToriatukaiYM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then      'エンター
            Dim keepEnter As Boolean = True
            ' Enter moves focus only while a combo box is active; on other controls, such as the
            ' OK button, the key is left alone.
            If TypeOf Me.ActiveControl Is ComboBox Then
                keepEnter = False
            End If

            If keepEnter = False Then
                Dim isForward As Boolean = _
                           Not (e.Modifiers = Keys.Shift)
                ' Shift+Enter moves backward. The call visits only tab-stop controls, includes
                ' nested ones and wraps around at the ends.
                Me.SelectNextControl(Me.ActiveControl, isForward, True, True, True)
            End If
        End If
    End Sub

End Class
