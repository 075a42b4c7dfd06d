' Runs the main menu: it opens the entry, search and settings screens, and turns the month's
' application rows into a fixed-width submission file plus a filled-in summary sheet. The export
' handler reads the CSV in the current month folder under CST_DATA_DIR and writes one padded
' record per row to a working file there. It copies that file to a folder the user picks, prunes
' old month folders, then calls Soukatuhyou_Syukei and Soukatuhyou_Print in that order and opens
' the sheet. The shared grid ary2Soukatu is zeroed and filled by Soukatuhyou_Syukei through
' Simati_Syukei, which reads the code parts left in strSicyoCode and strJigyoCode, and
' Soukatuhyou_Print writes its counts into a copy of a template. Every path here is built from
' strToriGYM.
Imports System.IO

Public Class frmMainMenu

    Private Sub frmMainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label is set only in Load, so it shows strToriGYM as it was when the form loaded;
        ' hiding and showing the form again does not run Load and does not refresh it.
        lblToriYM.Text = "取扱年月：" & strToriGYM
    End Sub

    Private Sub btnJyukyusyaEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJyukyusyaEntry.Click
        ' Each of the four screen buttons opens its form modally through the form's default
        ' instance, so the menu waits until that screen closes. A form shown with ShowDialog is
        ' hidden rather than disposed when closed, so the next click reuses the same instance.
        frmJyukyusyaEntry.ShowDialog()
    End Sub

    Private Sub btnJyukyusyaSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJyukyusyaSearch.Click
        frmJyukyusyaSearch.ShowDialog()
    End Sub

    Private Sub btnSinseisyoEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSinseisyoEntry.Click
        frmSinseisyoEntry.ShowDialog()
    End Sub

    Private Sub btnSinseisyoSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSinseisyoSearch.Click
        frmSinseisyoSearch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Exports the month's submission data. It stops with a message when the month's CSV is
    ''' missing, and silently when the user declines the start prompt, cancels the folder dialog or
    ''' refuses to overwrite. In all of these cases nothing has been written yet. After the working
    ''' file is written, the copy, pruning, counting and sheet steps run in that order, and a
    ''' failing step stops the ones after it.
    ''' </summary>
    Private Sub btnSinseisyoDataOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSinseisyoDataOut.Click

        Const CST_MST_NOTFOUND As String = "申請書ファイルが登録されていません。"
        ' CST_CANCEL is the text of the start confirmation; answering No ends the export.
        Const CST_CANCEL As String = "提出データを作成します。"

        ' Used as the caption of the error box, so a failure message shows which handler raised
        ' it.
        Dim strProc As String = "(btnSinseisyoDataOut)"

        Dim oFBD As New FolderBrowserDialog
        Dim strSaveDir As String
        Dim objReader As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing
        Dim objWriter As StreamWriter = Nothing

        ' strSoukatuFile is set here, before any early exit. Soukatuhyou_Print writes to it and
        ' the final ShellOpen opens it. It is the month folder name, an underscore and the
        ' template file name, so each month folder holds its own sheet.
        strSoukatuFile = strToriGYM & "_" & strSoukatuHyou

        '保存先フォルダの選択設定
        oFBD.RootFolder = System.Environment.SpecialFolder.Desktop
        ' The dialog starts at C:\ under a Desktop root and offers no new-folder button, so the
        ' user must pick a folder that already exists.
        oFBD.SelectedPath = "C:\"
        oFBD.Description = "保存先フォルダを指定してください。"
        oFBD.ShowNewFolderButton = False

        Try
            'MSTファイルがない場合はエラー
            If File.Exists(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST) = False Then
                ' A missing CSV for the month ends the export before any file is written, copied
                ' or deleted.
                MessageBox.Show(CST_MST_NOTFOUND, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            '出力を中止した場合
            If MessageBox.Show(CST_CANCEL, "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                ' Declining the start prompt, like cancelling the folder dialog below, leaves
                ' every file as it was.
                Exit Sub
            End If

            If oFBD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' The check below searches only the final character (start index Length - 1, count 1).
            ' So C:\ is kept as it is, while C:\out becomes C:\out\ before file names are appended
            ' to it.
            strSaveDir = oFBD.SelectedPath

            '末尾に"\"がなければ付加する
            If strSaveDir.LastIndexOf("\", strSaveDir.Length - 1, 1) = -1 Then
                strSaveDir = strSaveDir & "\"
            End If

            ' The overwrite prompt looks only at the chosen folder. The working file in the month
            ' folder is rewritten without asking, because its writer is opened with append set to
            ' False.
            If File.Exists(strSaveDir & strMeisaiFDFile) Then
                If MessageBox.Show("既にファイルが存在します。上書きしますか？", "上書き確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                    ' Refusing here exits before the working file is rebuilt, so both the copy and
                    ' the working file keep their earlier content.
                    Exit Sub
                End If
            End If

            '申請書ファイル読み込み
            objReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, System.Text.Encoding.Default)
            ' The same comma-delimited setup is repeated in Soukatuhyou_Syukei, which reads this
            ' CSV again after this parser is closed.
            objReader.TextFieldType = FileIO.FieldType.Delimited
            objReader.SetDelimiters(",")

            'ファイル書き込み
            objWriter = New StreamWriter(CST_DATA_DIR & strToriGYM & "\" & strMeisaiFDFile, False, System.Text.Encoding.Default)

            ' Fields are picked by the idx constants. A row with fewer fields than the largest
            ' index used throws, which ends the export in the Catch below with the working file
            ' only partly written.
            Dim aryMeisai() As String
            Dim strHihokensya As String = ""

            '見出し行は飛ばす
            objReader.ReadLine()

            ' Each data row becomes one fixed-width line. Numeric fields are left-padded with
            ' zeros and text fields right-padded with spaces, and literal zero runs and 38
            ' trailing spaces fill the other positions. When every value fits, the widths add up
            ' to 300 bytes in code page 932 (5+5+10+11+20+24+2+8+20+15, then the rest). PadLeft
            ' and PadRight never shorten a value, so one longer than its width lengthens the line
            ' and shifts every later field.
            Do Until objReader.EndOfData
                aryMeisai = objReader.ReadFields

                '氏名補正 
                aryMeisai(idxNameKana) = StrConv(aryMeisai(idxNameKana), VbStrConv.Narrow)    'カナを半角へ
                ' These conversions, like the kana one above, change only the fields in memory;
                ' the CSV on disk keeps its original text. The half-width kana and insured number
                ' then take one byte per character, which the fixed widths below rely on.
                aryMeisai(idxNameKanji) = StrConv(aryMeisai(idxNameKanji), VbStrConv.Wide)      '漢字等を全角へ
                aryMeisai(idxHihoNo) = StrConv(aryMeisai(idxHihoNo), VbStrConv.Narrow)    '半角へ
                ' The kanji name and the insured symbol are padded by byte count through
                ' GetEncoding(932) (Shift_JIS). For a name of four full-width characters it counts
                ' 8 bytes, so PadRight gets 24 - (8 - 4) = 20, and 4 characters plus 16 spaces
                ' fill 24 bytes. The symbol does the same against 20. The file itself is written
                ' with Encoding.Default, so these byte widths hold when that default is code page
                ' 932.
                aryMeisai(idxHihoKigou) = StrConv(aryMeisai(idxHihoKigou), VbStrConv.Wide)      '全角へ

                '提出用データ作成
                objWriter.WriteLine( _
                                     aryMeisai(idxToriatukai).PadLeft(5, "0") & _
                                     aryMeisai(idxSinryogetu).PadLeft(5, "0") & _
                                     aryMeisai(idxIryoCode).PadLeft(10, "0") & _
                                     aryMeisai(idxJyukyusyaNo).PadLeft(11, "0") & _
                                     StrConv(aryMeisai(idxNameKana), VbStrConv.Narrow).PadRight(20, " ") & _
                                     aryMeisai(idxNameKanji).PadRight(24 - (System.Text.Encoding.GetEncoding(932).GetByteCount(aryMeisai(idxNameKanji)) - aryMeisai(idxNameKanji).Length), " ") & _
                                     aryMeisai(idxSinryoka).PadLeft(2, "0") & _
                                     aryMeisai(idxHokensyaNo).PadLeft(8, "0") & _
                                     aryMeisai(idxHihoKigou).PadRight(20 - (System.Text.Encoding.GetEncoding(932).GetByteCount(aryMeisai(idxHihoKigou)) - aryMeisai(idxHihoKigou).Length), " ") & _
                                     aryMeisai(idxHihoNo).PadRight(15, " ") & _
                                     aryMeisai(idxSex).PadLeft(1, "0") & _
                                     aryMeisai(idxBirth).PadLeft(7, "0") & _
                                     aryMeisai(idxNyugai).PadLeft(1, "0") & _
                                     aryMeisai(idxHiho).PadLeft(1, "0") & _
                                     aryMeisai(idxHonnin).PadLeft(1, "0") & _
                                     aryMeisai(idxCyoki).PadLeft(1, "0") & _
                                     aryMeisai(idxKyufu).PadLeft(2, "0") & _
                                     aryMeisai(idxNissu).PadLeft(2, "0") & _
                                     aryMeisai(idxTensu).PadLeft(8, "0") & _
                                     "0" & _
                                     aryMeisai(idxIchibufutan).PadLeft(8, "0") & _
                                     "000000" & _
                                     aryMeisai(idxKouhi1HoubetuNo).PadLeft(2, "0") & _
                                     aryMeisai(idxKouhi1Nissu).PadLeft(2, "0") & _
                                     aryMeisai(idxKouhi1Tensu).PadLeft(8, "0") & _
                                     "0000000" & _
                                     aryMeisai(idxKouhi1Futan).PadLeft(6, "0") & _
                                     aryMeisai(idxKouhi2HoubetuNo).PadLeft(2, "0") & _
                                     aryMeisai(idxKouhi2Nissu).PadLeft(2, "0") & _
                                     aryMeisai(idxKouhi2Tensu).PadLeft(8, "0") & _
                                     "0000000" & _
                                     aryMeisai(idxKouhi2Futan).PadLeft(6, "0") & _
                                     aryMeisai(idxSyokuKai).PadLeft(2, "0") & _
                                     aryMeisai(idxSyokuRyoyo).PadLeft(6, "0") & _
                                     aryMeisai(idxSyokuFutan).PadLeft(6, "0") & _
                                     aryMeisai(idxKouSyoku1Kai).PadLeft(2, "0") & _
                                     aryMeisai(idxKouSyoku1Ryoyo).PadLeft(6, "0") & _
                                     aryMeisai(idxKouSyoku1Futan).PadLeft(6, "0") & _
                                     aryMeisai(idxKouSyoku2Kai).PadLeft(2, "0") & _
                                     aryMeisai(idxKouSyoku2Ryoyo).PadLeft(6, "0") & _
                                     aryMeisai(idxKouSyoku2Futan).PadLeft(6, "0") & _
                                     "00000000000" & _
                                     Space(38))
            Loop

            ' Both files are closed before the copy. Closing the writer flushes its buffered lines
            ' into the working file, which File.Copy then reads.
            objReader.Close()
            objReader.Dispose()
            objWriter.Close()
            objWriter.Dispose()

            '保存先へコピー
            File.Copy(CST_DATA_DIR & strToriGYM & "\" & strMeisaiFDFile, strSaveDir & strMeisaiFDFile, True)

            ' The copy above overwrites freely, because any existing file in the chosen folder was
            ' already confirmed for overwrite.
            Dim aryDir As String()
            Dim strYM As String

            ' Pruning runs before the summary steps, which read the MST from the current month's
            ' folder and write the sheet there, so that folder is never the one removed.
            aryDir = Directory.GetDirectories(CST_DATA_DIR)

            ' Assigning 0 stores the text "0". The first pass of the scan below replaces it, so
            ' this value is never used as a folder name.
            strYM = 0

            '保管庫が指定ヶ月数(現在:12)を超えたら古いディレクトリから消して指定ヶ月数にする
            Do While aryDir.Length > 12

                ' Every subdirectory of CST_DATA_DIR counts toward the 12, whatever its name. One
                ' folder is deleted per pass and the list is read again, so with 14 folders the
                ' loop runs twice and stops at 12.
                Dim i As Integer

                '最も古い年月のフォルダ名を取得
                For i = 0 To aryDir.Length - 1
                    Dim tmpstr As String
                    ' GetDirectories returns paths without a trailing separator, so GetFileName
                    ' gives the folder's own name.
                    tmpstr = Path.GetFileName(aryDir(i))
                    Select Case i
                        Case 0
                            ' Worked case with the current month named B and folders listed as B,
                            ' D, C. Pass 0 takes B. Pass 1 takes D, because the candidate is the
                            ' current month. Pass 2 takes C, because C < D. So C is deleted.
                            strYM = tmpstr

                        Case Else
                            ' The oldest folder is decided by plain string comparison of the
                            ' names, so this relies on the names sorting in date order. The
                            ' current month's folder gives way to any other and is never taken.
                            If (tmpstr < strYM Or strYM = strToriGYM) And tmpstr <> strToriGYM Then
                                strYM = tmpstr
                            End If
                    End Select
                Next

                ' Deleting with recursive set to True removes the folder with all of its files,
                ' and nothing here can bring them back.
                Directory.Delete(CST_DATA_DIR & "\" & strYM, True)

                '念のため
                aryDir = Directory.GetDirectories(CST_DATA_DIR)
            Loop

            ' Counting must finish before printing, because Soukatuhyou_Print reads the grid this
            ' call fills. Each step shows its own error, so a False result just ends the export.
            ' The submission file has already been copied by then, and old folders have already
            ' been pruned.
            If Soukatuhyou_Syukei() = False Then
                Exit Sub
            End If

            If Soukatuhyou_Print() = False Then
                Exit Sub
            End If

            ' Reached only when both summary steps returned True, and it opens the sheet from the
            ' month folder.
            ShellOpen(CST_DATA_DIR & strToriGYM & "\" & strSoukatuFile)

            ' The path shown is the copy in the chosen folder, not the working file in the month
            ' folder.
            MessageBox.Show("終了しました。" & vbCrLf & _
                            """" & strSaveDir & strMeisaiFDFile & """を確認してください。" & vbCrLf & vbCrLf & _
                            "▼提出時には、データの暗号化を必ず行って下さい。", "終了確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any failure ends here with the exception text, including a missing column, a failed
            ' copy or a failed delete. A failure inside the row loop leaves the working file in
            ' the month folder truncated. A file already in the chosen folder keeps its earlier
            ' content, because the copy runs only after the loop. Both files are released.
            If objReader IsNot Nothing Then objReader.Close()
            If objWriter IsNot Nothing Then objWriter.Close()
            MessageBox.Show(ex.Message, strProc, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        ' The settings menu is shown without a dialog and this form is only hidden, so it keeps
        ' its state. Hide does not raise FormClosing, so the application keeps running while the
        ' settings menu is open.
        frmSettingMenu.Show()
        Me.Hide()
    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        ' Close raises FormClosing below, which ends the whole application.
        Me.Close()
    End Sub

    Private Sub frmMainMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the main menu ends the whole application, including any forms still open. A
        ' close that the exit itself makes does not exit again (Mono would recurse).
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' Counts the month's rows into ary2Soukatu, one grid row per recognised two-character code and
    ''' one column per code group. It reads the same CSV as the export. For each row it takes the
    ''' first two characters of the recipient number as the row code and the third as the group
    ''' code, stores them in strSicyoCode and strJigyoCode, and passes the row index to
    ''' Simati_Syukei. It returns False after an error message if reading fails or Simati_Syukei
    ''' returns False, and True once every row is read.
    ''' </summary>
    Private Function Soukatuhyou_Syukei() As Boolean

        Dim strProc As String = "(Soukatuhyou_Syukei)"
        Dim objSkrReader As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing

        Try

            '配列クリア
            Dim intTmp1 As Integer
            Dim intTmp2 As Integer
            ' The grid is zeroed across both dimensions on every call. Without this, a second
            ' export in the same session would add its counts to the first one's.
            For intTmp1 = 0 To UBound(ary2Soukatu, 1)
                For intTmp2 = 0 To UBound(ary2Soukatu, 2)
                    ary2Soukatu(intTmp1, intTmp2) = 0
                Next
            Next

            ' The CSV is opened again here because the export's parser was closed before the copy.
            objSkrReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, System.Text.Encoding.Default)
            Dim aryMeisai() As String

            objSkrReader.TextFieldType = FileIO.FieldType.Delimited
            objSkrReader.SetDelimiters(",")

            '見出し行は飛ばす
            objSkrReader.ReadFields()

            Do Until objSkrReader.EndOfData
                aryMeisai = objSkrReader.ReadFields

                ' Example: a recipient number "07312345678" gives strSicyoCode "07" and
                ' strJigyoCode "3". A number shorter than three characters makes Substring throw,
                ' and the Catch turns that into a message and a False result.
                strSicyoCode = aryMeisai(idxJyukyusyaNo).Substring(0, 2)
                strJigyoCode = aryMeisai(idxJyukyusyaNo).Substring(2, 1)

                ' Only the listed codes are counted. Any other code skips the row entirely, so it
                ' is also missing from the totals row. Adding a code means adding a case here and
                ' matching placeholders in Soukatuhyou_Print.
                Select Case strSicyoCode

                    '福井市
                    Case "01"
                        If Simati_Syukei(idxFukui) = False Then
                            Return False
                        End If

                        '敦賀市
                    Case "02"
                        If Simati_Syukei(idxTuruga) = False Then
                            Return False
                        End If

                        '小浜市
                    Case "04"
                        If Simati_Syukei(idxObama) = False Then
                            Return False
                        End If

                        '大野市
                    Case "05"
                        If Simati_Syukei(idxOono) = False Then
                            Return False
                        End If

                        '勝山市
                    Case "06"
                        If Simati_Syukei(idxKatuyama) = False Then
                            Return False
                        End If

                        '鯖江市
                    Case "07"
                        If Simati_Syukei(idxSabae) = False Then
                            Return False
                        End If

                        'あわら市
                    Case "08"
                        If Simati_Syukei(idxAwara) = False Then
                            Return False
                        End If

                        '越前市
                    Case "09"
                        If Simati_Syukei(idxEtizensi) = False Then
                            Return False
                        End If

                        '坂井市
                    Case "10"
                        If Simati_Syukei(idxSakai) = False Then
                            Return False
                        End If

                        '池田町
                    Case "63"
                        If Simati_Syukei(idxIkeda) = False Then
                            Return False
                        End If

                        '美浜町
                    Case "74"
                        If Simati_Syukei(idxMihama) = False Then
                            Return False
                        End If

                        '高浜町
                    Case "77"
                        If Simati_Syukei(idxTakahama) = False Then
                            Return False
                        End If

                        '南越前町
                    Case "79"
                        If Simati_Syukei(idxMinamiEtizen) = False Then
                            Return False
                        End If

                        '越前町
                    Case "80"
                        If Simati_Syukei(idxEtizencyou) = False Then
                            Return False
                        End If

                        '若狭町
                    Case "81"
                        If Simati_Syukei(idxWakasa) = False Then
                            Return False
                        End If

                        '永平寺町
                    Case "82"
                        If Simati_Syukei(idxEiheiji) = False Then
                            Return False
                        End If

                        'おおい町
                    Case "83"
                        If Simati_Syukei(idxOoi) = False Then
                            Return False
                        End If

                    Case Else
                        '何もしない
                End Select

            Loop
            objSkrReader.Close()
            objSkrReader.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, strProc, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' This assigns the return value, and Exit Function returns it after the Finally block
            ' has run.
            Soukatuhyou_Syukei = False
            Exit Function
        Finally
            ' Also on the early returns above, so the file is never left open.
            If objSkrReader IsNot Nothing Then objSkrReader.Close()
        End Try

        ' Reached only when the loop read every row without an error or a False from
        ' Simati_Syukei.
        Soukatuhyou_Syukei = True
    End Function

    ''' <summary>
    ''' Adds one row to the grid at row idxSicyo, using the group code that the caller left in
    ''' strJigyoCode. A counted row raises its group column and idxCodeAll by one, both in its own
    ''' row and in the idxAll row. So idxCodeAll always equals the sum of the five group columns,
    ''' and the idxAll row equals the sum of the code rows. Example: two "07" rows with codes "3"
    ''' and "5" leave that row at idxCode3 = 1, idxCode45 = 1 and idxCodeAll = 2, and make the same
    ''' increments in idxAll.
    ''' </summary>
    Private Function Simati_Syukei(ByVal idxSicyo As Integer) As Boolean

        Dim strProc As String = "(Simati_Syukei)"

        Try
            ' The ten digit codes share five columns: 0 to 2, 3, 4 and 5, 6 and 7, and 8 and 9.
            Select Case strJigyoCode
                '医療
                Case "0", "1", "2"
                    ary2Soukatu(idxSicyo, idxCode012) = ary2Soukatu(idxSicyo, idxCode012) + 1
                    ary2Soukatu(idxAll, idxCode012) = ary2Soukatu(idxAll, idxCode012) + 1

                    '一時
                Case "3"
                    ary2Soukatu(idxSicyo, idxCode3) = ary2Soukatu(idxSicyo, idxCode3) + 1
                    ary2Soukatu(idxAll, idxCode3) = ary2Soukatu(idxAll, idxCode3) + 1

                Case "4", "5"
                    ary2Soukatu(idxSicyo, idxCode45) = ary2Soukatu(idxSicyo, idxCode45) + 1
                    ary2Soukatu(idxAll, idxCode45) = ary2Soukatu(idxAll, idxCode45) + 1

                Case "6", "7"
                    ary2Soukatu(idxSicyo, idxCode67) = ary2Soukatu(idxSicyo, idxCode67) + 1
                    ary2Soukatu(idxAll, idxCode67) = ary2Soukatu(idxAll, idxCode67) + 1

                Case "8", "9"
                    ary2Soukatu(idxSicyo, idxCode89) = ary2Soukatu(idxSicyo, idxCode89) + 1
                    ary2Soukatu(idxAll, idxCode89) = ary2Soukatu(idxAll, idxCode89) + 1

                Case Else
                    ' Any other character, such as a letter, returns True without counting
                    ' anything. The row is then absent even from idxCodeAll, and counting carries
                    ' on with the next row.
                    Return True
            End Select

            '件数
            ary2Soukatu(idxSicyo, idxCodeAll) = ary2Soukatu(idxSicyo, idxCodeAll) + 1
            ary2Soukatu(idxAll, idxCodeAll) = ary2Soukatu(idxAll, idxCodeAll) + 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, strProc, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Simati_Syukei = False
            Exit Function
        End Try

        ' Reached after the increments, or is skipped when one of them throws, for example on a
        ' row index outside the grid.
        Simati_Syukei = True

    End Function

    ''' <summary>
    ''' Builds the summary sheet. It copies the template under CST_HTML_DIR line by line into
    ''' strSoukatuFile in the month folder, filling in facility details from the first data row of
    ''' the user master and counts from ary2Soukatu. It depends on strSoukatuFile being set by the
    ''' export handler and on Soukatuhyou_Syukei having just filled the grid. It returns False after
    ''' an error message; an error partway through leaves a partial sheet file.
    ''' </summary>
    Private Function Soukatuhyou_Print() As Boolean

        Dim strProc As String = "(Soukatuhyou_Print)"
        Dim objUserMst As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing
        Dim objTmpltReader As StreamReader = Nothing
        Dim objTmpltWriter As StreamWriter = Nothing

        Try
            ' All three files are opened before any reading. If a later one fails to open, the
            ' Catch closes the ones already opened.
            objUserMst = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_MST_DIR & strUserMST, System.Text.Encoding.Default)
            objTmpltReader = New StreamReader(CST_HTML_DIR & strSoukatuHyou, System.Text.Encoding.Default)
            ' Append is False, so a sheet left by an earlier export of the same month is replaced.
            objTmpltWriter = New StreamWriter(CST_DATA_DIR & strToriGYM & "\" & strSoukatuFile, False, System.Text.Encoding.Default)

            Dim strBuff As String

            objUserMst.TextFieldType = FileIO.FieldType.Delimited
            objUserMst.SetDelimiters(",")

            '見出し行を飛ばす
            objUserMst.ReadFields()
            ' Only the first record after the header is used. aryUser is module-level, so it stays
            ' filled after this call.
            aryUser = objUserMst.ReadFields

            objUserMst.Close()
            objUserMst.Dispose()

            strBuff = objTmpltReader.ReadLine
            ' ReadLine returns Nothing at the end of the template, which ends the loop. An empty
            ' template therefore gives an empty sheet.
            Do Until strBuff Is Nothing
                ' The tests run in order and the first match wins. So each template line gets at
                ' most one substitution, and any other placeholder on the same line stays as
                ' written. A line that matches nothing is copied unchanged by the final Else.
                If strBuff.IndexOf("医療機関コード：") <> -1 Then
                    ' The label stays in place and the value is appended after full-width spaces,
                    ' so the output keeps the template's wording.
                    strBuff = strBuff.Replace("医療機関コード：", "医療機関コード：　　" & aryUser(idxUIryoCode))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("保険医療機関の") <> -1 Then
                    strBuff = strBuff.Replace("保険医療機関の", "保険医療機関の　　" & aryUser(idxUIryoAddress))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("名称及び所在地：") <> -1 Then
                    strBuff = strBuff.Replace("名称及び所在地：", "名称及び所在地：　" & aryUser(idxUIryoName))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("診療年月") <> -1 Then
                    ' The period heading is built from strToriG, strToriYY and strToriMM rather
                    ' than from strToriGYM.
                    strBuff = strBuff.Replace("診療年月", "　　　" & strToriG & strToriYY & "年　　" & strToriMM & "月　　診療分")
                    objTmpltWriter.WriteLine(strBuff)

                    '福井市
                ElseIf strBuff.IndexOf("福井市012") <> -1 Then
                    ' The grid value is converted to text for Replace and inserted without
                    ' padding.
                    strBuff = strBuff.Replace("福井市012", ary2Soukatu(idxFukui, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("福井市3") <> -1 Then
                    strBuff = strBuff.Replace("福井市3", ary2Soukatu(idxFukui, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("福井市45") <> -1 Then
                    strBuff = strBuff.Replace("福井市45", ary2Soukatu(idxFukui, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("福井市67") <> -1 Then
                    strBuff = strBuff.Replace("福井市67", ary2Soukatu(idxFukui, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("福井市89") <> -1 Then
                    strBuff = strBuff.Replace("福井市89", ary2Soukatu(idxFukui, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("福井市SUM") <> -1 Then
                    strBuff = strBuff.Replace("福井市SUM", ary2Soukatu(idxFukui, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '敦賀市
                ElseIf strBuff.IndexOf("敦賀市012") <> -1 Then
                    strBuff = strBuff.Replace("敦賀市012", ary2Soukatu(idxTuruga, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("敦賀市3") <> -1 Then
                    strBuff = strBuff.Replace("敦賀市3", ary2Soukatu(idxTuruga, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("敦賀市45") <> -1 Then
                    strBuff = strBuff.Replace("敦賀市45", ary2Soukatu(idxTuruga, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("敦賀市67") <> -1 Then
                    strBuff = strBuff.Replace("敦賀市67", ary2Soukatu(idxTuruga, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("敦賀市89") <> -1 Then
                    strBuff = strBuff.Replace("敦賀市89", ary2Soukatu(idxTuruga, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("敦賀市SUM") <> -1 Then
                    strBuff = strBuff.Replace("敦賀市SUM", ary2Soukatu(idxTuruga, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '小浜市
                ElseIf strBuff.IndexOf("小浜市012") <> -1 Then
                    strBuff = strBuff.Replace("小浜市012", ary2Soukatu(idxObama, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("小浜市3") <> -1 Then
                    strBuff = strBuff.Replace("小浜市3", ary2Soukatu(idxObama, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("小浜市45") <> -1 Then
                    strBuff = strBuff.Replace("小浜市45", ary2Soukatu(idxObama, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("小浜市67") <> -1 Then
                    strBuff = strBuff.Replace("小浜市67", ary2Soukatu(idxObama, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("小浜市89") <> -1 Then
                    strBuff = strBuff.Replace("小浜市89", ary2Soukatu(idxObama, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("小浜市SUM") <> -1 Then
                    strBuff = strBuff.Replace("小浜市SUM", ary2Soukatu(idxObama, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)
                    '大野市
                ElseIf strBuff.IndexOf("大野市012") <> -1 Then
                    strBuff = strBuff.Replace("大野市012", ary2Soukatu(idxOono, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("大野市3") <> -1 Then
                    strBuff = strBuff.Replace("大野市3", ary2Soukatu(idxOono, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("大野市45") <> -1 Then
                    strBuff = strBuff.Replace("大野市45", ary2Soukatu(idxOono, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("大野市67") <> -1 Then
                    strBuff = strBuff.Replace("大野市67", ary2Soukatu(idxOono, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("大野市89") <> -1 Then
                    strBuff = strBuff.Replace("大野市89", ary2Soukatu(idxOono, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("大野市SUM") <> -1 Then
                    strBuff = strBuff.Replace("大野市SUM", ary2Soukatu(idxOono, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '勝山市
                ElseIf strBuff.IndexOf("勝山市012") <> -1 Then
                    strBuff = strBuff.Replace("勝山市012", ary2Soukatu(idxKatuyama, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("勝山市3") <> -1 Then
                    strBuff = strBuff.Replace("勝山市3", ary2Soukatu(idxKatuyama, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("勝山市45") <> -1 Then
                    strBuff = strBuff.Replace("勝山市45", ary2Soukatu(idxKatuyama, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("勝山市67") <> -1 Then
                    strBuff = strBuff.Replace("勝山市67", ary2Soukatu(idxKatuyama, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("勝山市89") <> -1 Then
                    strBuff = strBuff.Replace("勝山市89", ary2Soukatu(idxKatuyama, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("勝山市SUM") <> -1 Then
                    strBuff = strBuff.Replace("勝山市SUM", ary2Soukatu(idxKatuyama, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '鯖江市
                ElseIf strBuff.IndexOf("鯖江市012") <> -1 Then
                    strBuff = strBuff.Replace("鯖江市012", ary2Soukatu(idxSabae, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("鯖江市3") <> -1 Then
                    strBuff = strBuff.Replace("鯖江市3", ary2Soukatu(idxSabae, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("鯖江市45") <> -1 Then
                    strBuff = strBuff.Replace("鯖江市45", ary2Soukatu(idxSabae, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("鯖江市67") <> -1 Then
                    strBuff = strBuff.Replace("鯖江市67", ary2Soukatu(idxSabae, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("鯖江市89") <> -1 Then
                    strBuff = strBuff.Replace("鯖江市89", ary2Soukatu(idxSabae, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("鯖江市SUM") <> -1 Then
                    strBuff = strBuff.Replace("鯖江市SUM", ary2Soukatu(idxSabae, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    'あわら市
                ElseIf strBuff.IndexOf("あわら市012") <> -1 Then
                    strBuff = strBuff.Replace("あわら市012", ary2Soukatu(idxAwara, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("あわら市3") <> -1 Then
                    strBuff = strBuff.Replace("あわら市3", ary2Soukatu(idxAwara, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("あわら市45") <> -1 Then
                    strBuff = strBuff.Replace("あわら市45", ary2Soukatu(idxAwara, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("あわら市67") <> -1 Then
                    strBuff = strBuff.Replace("あわら市67", ary2Soukatu(idxAwara, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("あわら市89") <> -1 Then
                    strBuff = strBuff.Replace("あわら市89", ary2Soukatu(idxAwara, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("あわら市SUM") <> -1 Then
                    strBuff = strBuff.Replace("あわら市SUM", ary2Soukatu(idxAwara, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '越前市
                ElseIf strBuff.IndexOf("越前市012") <> -1 Then
                    strBuff = strBuff.Replace("越前市012", ary2Soukatu(idxEtizensi, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前市3") <> -1 Then
                    strBuff = strBuff.Replace("越前市3", ary2Soukatu(idxEtizensi, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前市45") <> -1 Then
                    strBuff = strBuff.Replace("越前市45", ary2Soukatu(idxEtizensi, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前市67") <> -1 Then
                    strBuff = strBuff.Replace("越前市67", ary2Soukatu(idxEtizensi, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前市89") <> -1 Then
                    strBuff = strBuff.Replace("越前市89", ary2Soukatu(idxEtizensi, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前市SUM") <> -1 Then
                    strBuff = strBuff.Replace("越前市SUM", ary2Soukatu(idxEtizensi, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '坂井市
                ElseIf strBuff.IndexOf("坂井市012") <> -1 Then
                    strBuff = strBuff.Replace("坂井市012", ary2Soukatu(idxSakai, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("坂井市3") <> -1 Then
                    strBuff = strBuff.Replace("坂井市3", ary2Soukatu(idxSakai, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("坂井市45") <> -1 Then
                    strBuff = strBuff.Replace("坂井市45", ary2Soukatu(idxSakai, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("坂井市67") <> -1 Then
                    strBuff = strBuff.Replace("坂井市67", ary2Soukatu(idxSakai, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("坂井市89") <> -1 Then
                    strBuff = strBuff.Replace("坂井市89", ary2Soukatu(idxSakai, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("坂井市SUM") <> -1 Then
                    strBuff = strBuff.Replace("坂井市SUM", ary2Soukatu(idxSakai, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '池田町
                ElseIf strBuff.IndexOf("池田町012") <> -1 Then
                    strBuff = strBuff.Replace("池田町012", ary2Soukatu(idxIkeda, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("池田町3") <> -1 Then
                    strBuff = strBuff.Replace("池田町3", ary2Soukatu(idxIkeda, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("池田町45") <> -1 Then
                    strBuff = strBuff.Replace("池田町45", ary2Soukatu(idxIkeda, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("池田町67") <> -1 Then
                    strBuff = strBuff.Replace("池田町67", ary2Soukatu(idxIkeda, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("池田町89") <> -1 Then
                    strBuff = strBuff.Replace("池田町89", ary2Soukatu(idxIkeda, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("池田町SUM") <> -1 Then
                    strBuff = strBuff.Replace("池田町SUM", ary2Soukatu(idxIkeda, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '美浜町
                ElseIf strBuff.IndexOf("美浜町012") <> -1 Then
                    strBuff = strBuff.Replace("美浜町012", ary2Soukatu(idxMihama, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("美浜町3") <> -1 Then
                    strBuff = strBuff.Replace("美浜町3", ary2Soukatu(idxMihama, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("美浜町45") <> -1 Then
                    strBuff = strBuff.Replace("美浜町45", ary2Soukatu(idxMihama, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("美浜町67") <> -1 Then
                    strBuff = strBuff.Replace("美浜町67", ary2Soukatu(idxMihama, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("美浜町89") <> -1 Then
                    strBuff = strBuff.Replace("美浜町89", ary2Soukatu(idxMihama, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("美浜町SUM") <> -1 Then
                    strBuff = strBuff.Replace("美浜町SUM", ary2Soukatu(idxMihama, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '高浜町
                ElseIf strBuff.IndexOf("高浜町012") <> -1 Then
                    strBuff = strBuff.Replace("高浜町012", ary2Soukatu(idxTakahama, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("高浜町3") <> -1 Then
                    strBuff = strBuff.Replace("高浜町3", ary2Soukatu(idxTakahama, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("高浜町45") <> -1 Then
                    strBuff = strBuff.Replace("高浜町45", ary2Soukatu(idxTakahama, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("高浜町67") <> -1 Then
                    strBuff = strBuff.Replace("高浜町67", ary2Soukatu(idxTakahama, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("高浜町89") <> -1 Then
                    strBuff = strBuff.Replace("高浜町89", ary2Soukatu(idxTakahama, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("高浜町SUM") <> -1 Then
                    strBuff = strBuff.Replace("高浜町SUM", ary2Soukatu(idxTakahama, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '南越前町
                ElseIf strBuff.IndexOf("南越前町012") <> -1 Then
                    ' "南越前町012" contains "越前町012", so these tests must stay ahead of the 越前町 ones.
                    ' If they were moved after, a 南越前町 line would be filled with 越前町 counts and
                    ' keep a leading 南. The same holds for the other five 南越前町 placeholders.
                    strBuff = strBuff.Replace("南越前町012", ary2Soukatu(idxMinamiEtizen, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("南越前町3") <> -1 Then
                    strBuff = strBuff.Replace("南越前町3", ary2Soukatu(idxMinamiEtizen, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("南越前町45") <> -1 Then
                    strBuff = strBuff.Replace("南越前町45", ary2Soukatu(idxMinamiEtizen, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("南越前町67") <> -1 Then
                    strBuff = strBuff.Replace("南越前町67", ary2Soukatu(idxMinamiEtizen, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("南越前町89") <> -1 Then
                    strBuff = strBuff.Replace("南越前町89", ary2Soukatu(idxMinamiEtizen, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("南越前町SUM") <> -1 Then
                    strBuff = strBuff.Replace("南越前町SUM", ary2Soukatu(idxMinamiEtizen, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '越前町
                ElseIf strBuff.IndexOf("越前町012") <> -1 Then
                    strBuff = strBuff.Replace("越前町012", ary2Soukatu(idxEtizencyou, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前町3") <> -1 Then
                    strBuff = strBuff.Replace("越前町3", ary2Soukatu(idxEtizencyou, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前町45") <> -1 Then
                    strBuff = strBuff.Replace("越前町45", ary2Soukatu(idxEtizencyou, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前町67") <> -1 Then
                    strBuff = strBuff.Replace("越前町67", ary2Soukatu(idxEtizencyou, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前町89") <> -1 Then
                    strBuff = strBuff.Replace("越前町89", ary2Soukatu(idxEtizencyou, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("越前町SUM") <> -1 Then
                    strBuff = strBuff.Replace("越前町SUM", ary2Soukatu(idxEtizencyou, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '若狭町
                ElseIf strBuff.IndexOf("若狭町012") <> -1 Then
                    strBuff = strBuff.Replace("若狭町012", ary2Soukatu(idxWakasa, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("若狭町3") <> -1 Then
                    strBuff = strBuff.Replace("若狭町3", ary2Soukatu(idxWakasa, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("若狭町45") <> -1 Then
                    strBuff = strBuff.Replace("若狭町45", ary2Soukatu(idxWakasa, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("若狭町67") <> -1 Then
                    strBuff = strBuff.Replace("若狭町67", ary2Soukatu(idxWakasa, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("若狭町89") <> -1 Then
                    strBuff = strBuff.Replace("若狭町89", ary2Soukatu(idxWakasa, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("若狭町SUM") <> -1 Then
                    strBuff = strBuff.Replace("若狭町SUM", ary2Soukatu(idxWakasa, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '永平寺町
                ElseIf strBuff.IndexOf("永平寺町012") <> -1 Then
                    strBuff = strBuff.Replace("永平寺町012", ary2Soukatu(idxEiheiji, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("永平寺町3") <> -1 Then
                    strBuff = strBuff.Replace("永平寺町3", ary2Soukatu(idxEiheiji, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("永平寺町45") <> -1 Then
                    strBuff = strBuff.Replace("永平寺町45", ary2Soukatu(idxEiheiji, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("永平寺町67") <> -1 Then
                    strBuff = strBuff.Replace("永平寺町67", ary2Soukatu(idxEiheiji, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("永平寺町89") <> -1 Then
                    strBuff = strBuff.Replace("永平寺町89", ary2Soukatu(idxEiheiji, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("永平寺町SUM") <> -1 Then
                    strBuff = strBuff.Replace("永平寺町SUM", ary2Soukatu(idxEiheiji, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    'おおい町
                ElseIf strBuff.IndexOf("おおい町012") <> -1 Then
                    strBuff = strBuff.Replace("おおい町012", ary2Soukatu(idxOoi, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("おおい町3") <> -1 Then
                    strBuff = strBuff.Replace("おおい町3", ary2Soukatu(idxOoi, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("おおい町45") <> -1 Then
                    strBuff = strBuff.Replace("おおい町45", ary2Soukatu(idxOoi, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("おおい町67") <> -1 Then
                    strBuff = strBuff.Replace("おおい町67", ary2Soukatu(idxOoi, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("おおい町89") <> -1 Then
                    strBuff = strBuff.Replace("おおい町89", ary2Soukatu(idxOoi, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("おおい町SUM") <> -1 Then
                    strBuff = strBuff.Replace("おおい町SUM", ary2Soukatu(idxOoi, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                    '合計
                ElseIf strBuff.IndexOf("合計012") <> -1 Then
                    ' The totals row reads idxAll, which Simati_Syukei raises alongside every
                    ' counted code row.
                    strBuff = strBuff.Replace("合計012", ary2Soukatu(idxAll, idxCode012))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("合計3") <> -1 Then
                    strBuff = strBuff.Replace("合計3", ary2Soukatu(idxAll, idxCode3))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("合計45") <> -1 Then
                    strBuff = strBuff.Replace("合計45", ary2Soukatu(idxAll, idxCode45))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("合計67") <> -1 Then
                    strBuff = strBuff.Replace("合計67", ary2Soukatu(idxAll, idxCode67))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("合計89") <> -1 Then
                    strBuff = strBuff.Replace("合計89", ary2Soukatu(idxAll, idxCode89))
                    objTmpltWriter.WriteLine(strBuff)

                ElseIf strBuff.IndexOf("合計SUM") <> -1 Then
                    strBuff = strBuff.Replace("合計SUM", ary2Soukatu(idxAll, idxCodeAll))
                    objTmpltWriter.WriteLine(strBuff)

                Else

                    ' Lines without a placeholder, such as markup and fixed text, pass through
                    ' unchanged.
                    objTmpltWriter.WriteLine(strBuff)
                End If
                strBuff = objTmpltReader.ReadLine
            Loop

            ' The reader is closed before the writer, and neither is needed once the template's
            ' last line has been copied.
            objTmpltReader.Close()
            objTmpltReader.Dispose()

            ' Closing flushes the sheet, which must be complete before the caller opens it with
            ' ShellOpen.
            objTmpltWriter.Close()
            objTmpltWriter.Dispose()

        Catch ex As Exception
            ' Each file is closed only if it was opened. The sheet keeps whatever lines were
            ' written before the error.
            If objUserMst IsNot Nothing Then objUserMst.Close()
            If objTmpltReader IsNot Nothing Then objTmpltReader.Close()
            If objTmpltWriter IsNot Nothing Then objTmpltWriter.Close()
            MessageBox.Show(ex.Message, strProc, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Soukatuhyou_Print = False
            Exit Function
        End Try

        ' Reached only when the whole template was copied and both files were closed.
        Soukatuhyou_Print = True
    End Function

End Class
