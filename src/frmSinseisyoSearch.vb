' Searches the comma-separated application master file in the data folder and lists matching lines
' in a grid. A line matches on a leading part of the recipient number, the kana name, or both.
' From the grid the user can open one line in the edit form, delete one line from the file, or
' export the listed lines as CSV. Each grid row carries a hidden line number, counted from 1 after
' the header. Selection and delete store that number in intSyuseiKey and use it to find the line
' in the file again. Search fills dt and aryOutCSV in the same order, and delete removes from
' both, so the export list stays aligned with the grid's table.
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO.TextFieldParser

''' <summary>申請書情報検索</summary>
''' <remarks>申請書情報の検索、選択して編集。削除ができます。</remarks>
Public Class frmSinseisyoSearch

    ''' <summary>
    ''' Bound to dgvSearchResult. dispSet replaces it with a fresh seven-column table, so its column
    ''' order must match the idxR constants below.
    ''' </summary>
    Private dt As New DataTable

    ''' <summary>
    ''' Reused by setGrid for each row; it is only meaningful between NewRow and Rows.Add.
    ''' </summary>
    Private dr As DataRow

    ''' <summary>
    ''' Column positions in dt and the grid. They are separate from the idxJyukyusyaNo-style indices
    ''' used on the file's fields, and setGrid maps one set onto the other. Position 6 holds the
    ''' hidden line number.
    ''' </summary>
    Private Const idxRJyukyusyaNo As Integer = 0
    Private Const idxRNameKana As Integer = 1
    Private Const idxRNameKanji As Integer = 2
    Private Const idxRSinryoYM As Integer = 3
    Private Const idxRTensu As Integer = 4
    Private Const idxRIchibufutan As Integer = 5
    Private Const idxRGyoNo As Integer = 6

    ''' <summary>
    ''' Shared by search, delete and Cell_Select. Each of them opens a new reader or writer and
    ''' closes it before returning normally.
    ''' </summary>
    Private inFile As FileIO.TextFieldParser
    Private outFile As StreamWriter

    '行数カウント用
    Private cntGyo As Integer
    '全行数カウント
    Private cntAll As Integer = 0
    '該当行数カウント
    Private cntSelect As Integer = 0

    'CSV出力用配列
    Private aryOutCSV As New ArrayList

    ''' <summary>フォームロード</summary>
    ''' <remarks>　検索ボタン以外があったときに追加
    '''     </remarks>
    Private Sub frmSinseisyoSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form's KeyDown handler sees Enter before the focused text box does, which the
        ' Enter-to-next-control behavior depends on.
        KeyPreview = True

        'データグリッド生成
        If dispSet() = False Then
            ' dispSet has already shown its own error message.
            Exit Sub
        End If


        '件数表示ラベル
        lblKensu.Text = "検索結果："

        '選択・削除ボタン
        If btnSelect.Enabled = True Then
            ' dispSet already turns these three off, so after a successful dispSet these checks
            ' find them disabled.
            btnSelect.Enabled = False
        End If
        If btnDelete.Enabled = True Then
            btnDelete.Enabled = False
        End If
        If btnOutCSV.Enabled = True Then
            btnOutCSV.Enabled = False
        End If


    End Sub

    ''' <summary>検索ボタンを押したとき</summary>
    ''' <remarks>検索結果ボタンを押したときの処理を行います。
    ''' 　dgvSearchResultにCSVを検査した内容を表示します。
    ''' 　検索条件として受給者番号などが入力された場合は、その条件で申請書ファイルを検索し、
    ''' 　一致する資格者番号がある場合はdgvSearchResultに表示します。</remarks>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Const cThisProcName As String = "(btnSearch)"               'プロシージャ名
        ' A length of zero means that condition was left empty.
        Dim jyusyaLen As Integer = 0                                '検索の受給者番号長
        Dim nameKanaLen As Integer = 0                              '検索の受給者氏名長
        Dim aryTarget As String()
        Dim seikei As String
        Dim kanaSeikei As String

        Dim flgHit As Boolean                                       'ヒットフラグ：全件チェックでヒットがあればTrue

        Try

            '一応gridクリア
            dt.Clear()

            ' Counters and the export list restart for every search. cntGyo starts at 0 so the
            ' numbers given to lines follow the file's line order.
            cntGyo = 0
            cntAll = 0
            cntSelect = 0
            aryOutCSV.Clear()

            flgHit = False

            '申請書マスタの有無チェック
            If File.Exists(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST) = False Then
                MessageBox.Show("申請書情報が登録されていません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            '条件入力チェック
            If txtSerchJyukyusyaNo.Text <> "" Then
                ' The input's length is used to cut the file field to the same length, which makes
                ' this a prefix match. Example: input "123" against field "1234567" gives Left =
                ' "123", equal to the input, so the line matches. Against field "12" it gives
                ' "12", which does not match.
                jyusyaLen = Len(txtSerchJyukyusyaNo.Text)
            End If
            If txtSerchNameKana.Text <> "" Then
                nameKanaLen = Len(txtSerchNameKana.Text)
            End If

            '申請書ファイル読込み
            inFile = New FileIO.TextFieldParser(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, System.Text.Encoding.Default)
            ' The file is read with the system default encoding, the same encoding the delete path
            ' writes it back with.
            inFile.TextFieldType = FileIO.FieldType.Delimited
            inFile.SetDelimiters(",")

            'ヘッダー行をスルー
            inFile.ReadLine()

            Do Until inFile.EndOfData

                ' ReadFields splits on commas and honours quoted fields, so a quoted comma stays
                ' inside its field.
                aryTarget = inFile.ReadFields()

                ' Counts every data line read, matched or not, for the total shown in the label.
                cntAll += 1

                '検索条件未入力時とどちらかだけの時用の準備
                If jyusyaLen = 0 Then
                    ' The placeholder never equals an empty box. With one box empty, the
                    ' both-match branch fails and the one-condition branches below decide.
                    seikei = "Nothing"
                Else
                    seikei = Microsoft.VisualBasic.Left(aryTarget(idxJyukyusyaNo), jyusyaLen)
                End If
                If nameKanaLen = 0 Then
                    kanaSeikei = "Nothing"
                Else
                    kanaSeikei = Microsoft.VisualBasic.Left(aryTarget(idxNameKana), nameKanaLen)
                End If

                ' The header line was read with ReadLine before the loop and is not counted, so 1
                ' is the first data line.
                cntGyo += 1

                '条件判定
                If txtSerchJyukyusyaNo.Text = "" And txtSerchNameKana.Text = "" Then
                    '条件入力なしの場合。全件表示
                    setGrid(aryTarget, cntGyo)
                    cntSelect += 1
                    flgHit = True
                ElseIf txtSerchJyukyusyaNo.Text = seikei And txtSerchNameKana.Text = kanaSeikei Then
                    '番号と名前で一致を検索
                    setGrid(aryTarget, cntGyo)
                    ' With both boxes filled, a line is kept only when both prefixes match. A
                    ' number match alone falls through to the skip branch.
                    cntSelect += 1
                    flgHit = True
                ElseIf txtSerchJyukyusyaNo.Text = seikei And txtSerchNameKana.Text = "" Then
                    '番号だけ一致。名前は未指定時
                    setGrid(aryTarget, cntGyo)
                    cntSelect += 1
                    flgHit = True
                ElseIf txtSerchJyukyusyaNo.Text = "" And txtSerchNameKana.Text = kanaSeikei Then
                    '名前だけ一致。番号は未指定時
                    setGrid(aryTarget, cntGyo)
                    cntSelect += 1
                    flgHit = True
                Else
                    'スルー
                End If

            Loop

            '該当がない場合のメッセージ
            If flgHit = False Then
                ' With no hits, dt stays cleared and the export list stays empty.
                MessageBox.Show("該当するデータが見つかりませんでした。", "検索結果", MessageBoxButtons.OK, MessageBoxIcon.Information)
                lblKensu.Text = "検索結果："
            Else
                ' The label shows hits against all data lines. For example, 3 matches in a 40-line
                ' file gives 3件 （全40件）.
                dgvSearchResult.DataSource = dt
                btnSelect.Enabled = True
                btnDelete.Enabled = True
                btnOutCSV.Enabled = True
                lblKensu.Text = "検索結果： " & cntSelect & "件 （全" & cntAll & "件）"

            End If


            ' The reader is closed on the normal path before leaving.
            inFile.Close()
            inFile.Dispose()


        Catch ex As Exception
            ' A missing field on a line, or an unreadable file, ends the search here with the
            ' message, and the file is released.
            If inFile IsNot Nothing Then inFile.Close()
            ' setGrid catches its own errors and returns False, which the loop ignores, so a
            ' failed row there does not reach this handler.
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>クリアボタンを押したとき</summary>
    ''' <remarks>form_loadの時と同様の表示になるようにする予定でしたが、まだそこまでの機能はありません。</remarks>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        'grid作成
        If dispSet() = False Then


            ' Only the grid, boxes and buttons are reset here. Counters and aryOutCSV are cleared
            ' by the next search, and the export button stays disabled until then.
            Exit Sub
        End If

    End Sub

    ''' <summary>CSV出力ボタンを押したとき</summary>
    ''' <remarks>aryOutCSV配列に入っているデータをCSV出力します。
    ''' 　ここでも既に"重複していた場合の上書き確認後"なので、尋ねることはない</remarks>
    Private Sub btnOutCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutCSV.Click
        Const cThisProcName As String = "(btnOutCSV)"               'プロシージャ名
        Dim fbd As New FolderBrowserDialog                          'フォルダー選択ダイアログ
        Dim oFolderName As String                                   '選択フォルダー
        Dim intCount As Integer                                     'ゴニョゴニョでつかうよーカウンタ

        'フォルダーダイアログの設定
        With fbd
            ' The dialog is rooted at the desktop and starts at the C drive.
            .RootFolder = System.Environment.SpecialFolder.Desktop  'ルートフォルダー
            .SelectedPath = "C:\"                                   '初期選択位置
            .Description = "保存先フォルダを指定してください。"     '表示されるメッセージ
            .ShowNewFolderButton = False                            'ボタンのコントロール
        End With

        Try

            ' Answering No ends the export before any folder is chosen or any file is touched.
            If MessageBox.Show("CSVデータを作成します。", "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then

                Exit Sub

            End If

            'フォルダーを選択するダイアログを表示
            If (fbd.ShowDialog() = DialogResult.Cancel) Then
                'キャセルされたとき
                Exit Sub
            Else

                'フォルダーを選択したとき
                oFolderName = fbd.SelectedPath

                'パス変数の末尾に"\"をつける
                If oFolderName.LastIndexOf("\", oFolderName.Length - 1, 1) = -1 Then
                    ' LastIndexOf with start Length-1 and count 1 looks only at the last
                    ' character. For example, "D:\out" gives -1 and becomes "D:\out\", while "C:\"
                    ' is left as it is.
                    oFolderName = oFolderName + "\"
                End If
                '同名ファイルの存在を確かめる
                If File.Exists(oFolderName & strSinseisyoOUT) = True Then
                    ' Declining the overwrite ends the export with the existing file unchanged.
                    If MessageBox.Show("既にファイルが存在します。上書きしますか？", "上書き確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then

                        Exit Sub
                    End If

                End If

                '全データファイル書込み
                outFile = New StreamWriter(oFolderName & strSinseisyoOUT, False, System.Text.Encoding.Default)

                ' The writer is opened with append False, so an existing file is replaced. Each
                ' exported line is the whole field set of a file line as rejoined by CsvJoin, not
                ' just the six grid columns.
                outFile.WriteLine("受給資格者番号,受給者氏名（カナ）,受給者氏名（漢字）,性別,生年月日,保険者番号,保険者証記号,保険者証番号,取扱年月,診療年月,医療機関コード,診療科,入外区分,被保区分,本人・家族区分,長期区分,給付割合,日数,点数,一部負担金,第一公費－法別番号,第一公費－日数,第一公費－点数,第一公費－負担額,第二公費－法別番号,第二公費－日数,第二公費－点数,第二公費－負担額,食事－回数,食事－療養費,食事－負担額,第一公費食事－回数,第一公費食事－療養費,第一公費食事－負担額,第二公費食事－回数,第二公費食事－療養費,第二公費食事－負担額")

                ' With no entries, only the header line is written.
                If aryOutCSV.Count <> 0 Then
                    For intCount = 0 To aryOutCSV.Count - 1
                        outFile.WriteLine(aryOutCSV.Item(intCount))
                    Next
                End If

                ' Closing flushes the buffered lines to disk.
                outFile.Close()
                outFile.Dispose()

                MessageBox.Show("CSV出力が完了しました。" & vbCrLf & """" & oFolderName & strSinseisyoOUT & """を確認してください。", "CSV出力完了", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try



    End Sub

    ''' <summary>選択ボタンを押したとき</summary>
    ''' <remarks>選択された行にある資格者番号をキー(mdlTeigi.intSyuseiKey)にして「申請書情報編集」が動作します。
    '''     </remarks>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Const cThisProcName As String = "(btnSelect)"

        Try

            ' Cell_Select sets intSyuseiKey and arySinseisyo from the chosen file line. False
            ' means no row was selected or the file could not be read, and the edit form is then
            ' not opened.
            If Cell_Select() = False Then
                Exit Sub
            End If

            '自身を隠す
            Me.Hide()


            '申請書情報編集画面に移る
            frmSinseisyoMaintenance.ShowDialog()

            ' ShowDialog is modal, so this runs after the edit form closes. The grid is rebuilt
            ' empty and the user searches again against the file as it now stands.
            If dispSet() = False Then
                Exit Sub
            End If

            If btnSelect.Enabled = True Then
                btnSelect.Enabled = False
            End If
            If btnDelete.Enabled = True Then
                btnDelete.Enabled = False
            End If
            If btnOutCSV.Enabled = True Then
                btnOutCSV.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>セルダブルクリックのとき</summary>
    ''' <remarks>選択された行にある資格者番号をキー(mdlTeigi.intSyuseiKey)にして「申請書情報編集」が動作します。
    ''' 　選択ボタンを押した時と同様の処理を行っています。</remarks>
    Private Sub dgvSearchResult_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellDoubleClick
        Const cThisProcName As String = "(cellDoubleClick)"                 'プロシージャ名

        Try

            '選択を入れておく（その資格者番号を受け取る）
            If Cell_Select() = False Then
                Exit Sub
            End If

            '申請書情報編集（入力）実行
            '自身を隠す
            Me.Hide()

            ' Same sequence as the select button. The grid is reset below once the modal edit form
            ' returns.
            frmSinseisyoMaintenance.ShowDialog()

            If dispSet() = False Then
                Exit Sub
            End If

            If btnSelect.Enabled = True Then
                btnSelect.Enabled = False
            End If
            If btnDelete.Enabled = True Then
                btnDelete.Enabled = False
            End If
            If btnOutCSV.Enabled = True Then
                btnOutCSV.Enabled = False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>削除ボタンを押したとき</summary>
    ''' <remarks>選択されているIndex6(mdlTeigi.intSyuseiKey)にある行を削除します。
    ''' 　</remarks>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Const cThisProcName As String = "(btnDelte)"                'プロシージャ名
        Dim strAryTarget As String
        Dim celSelect As DataGridViewCell
        ' Stays False unless a selected cell in the line-number column is found.
        Dim flgSelect As Boolean = False                            '選択行ありフラグ

        Try

            '選択を入れておく（その資格者番号を受け取る）

            If MessageBox.Show("選択している申請書情報を削除します。よろしいですか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                ' Only the first selected cell in the line-number column is used, so one line is
                ' deleted per click.
                For Each celSelect In dgvSearchResult.SelectedCells
                    If celSelect.ColumnIndex = idxRGyoNo Then

                        '削除キー作成
                        intSyuseiKey = CInt(dgvSearchResult(celSelect.ColumnIndex, celSelect.RowIndex).Value)
                        flgSelect = True

                        '選択行の削除（グリッドの元のテーブルから）。CSV出力用配列はテーブル順なので、その行番号で除く
                        aryOutCSV.RemoveAt(dt.Rows.IndexOf(CType(dgvSearchResult.CurrentRow.DataBoundItem, DataRowView).Row))
                        CType(dgvSearchResult.CurrentRow.DataBoundItem, DataRowView).Delete()

                        Exit For

                    End If
                Next

                ' With no row selected, such as after the last listed row was deleted, the key
                ' left from an earlier delete would remove another record, so nothing is done.
                If flgSelect = False Then
                    Exit Sub
                End If

                'バックアップ用に削除データを書き加える
                File.Copy(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST_BK, True)

                '読込み用ファイルを、バックアップからにする
                inFile = New FileIO.TextFieldParser(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST_BK, System.Text.Encoding.Default)

                '書込み用のファイルを上書きする
                outFile = New StreamWriter(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, False, System.Text.Encoding.Default)

                ' The master was copied over any old backup, then opened for writing with append
                ' False, which empties it. Every line must therefore be read from the copy and
                ' written back.
                inFile.TextFieldType = FileIO.FieldType.Delimited
                inFile.SetDelimiters(",")

                'ヘッダー
                outFile.WriteLine(inFile.ReadLine())


                ' Restarts at 0 with the header excluded, matching the numbering used at search
                ' time.
                cntGyo = 0

                Do Until inFile.EndOfData

                    ' Lines are copied as raw text rather than reparsed, so kept lines keep their
                    ' exact quoting.
                    strAryTarget = inFile.ReadLine()
                    cntGyo += 1

                    ' Example: key 3 drops the third data line, and every other line is written
                    ' back in order.
                    If intSyuseiKey = cntGyo Then
                        'スルー
                    Else
                        outFile.WriteLine(strAryTarget)
                    End If

                Loop

                ' Both files are closed before the backup copy is deleted.
                inFile.Close()
                inFile.Dispose()
                outFile.Close()
                outFile.Dispose()

                'バックアップ削除
                File.Delete(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST_BK)

                '削除行より後の行番号を詰める
                For Each row As DataRow In dt.Rows
                    If CInt(row(idxRGyoNo)) > intSyuseiKey Then
                        row(idxRGyoNo) = CInt(row(idxRGyoNo)) - 1
                    End If
                Next

                MessageBox.Show("削除が完了しました。", "削除完了", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Exactly one line was removed, from both the hits and the total.
                cntSelect -= 1
                cntAll -= 1
                lblKensu.Text = "検索結果： " & cntSelect & "件 （全" & cntAll & "件）"
            Else
                Exit Sub
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>閉じるボタンを押したとき</summary>
    ''' <remarks>メインメニュー画面に移ります。</remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The main menu is shown before this form is closed.
        frmMainMenu.Show()
        Me.Close()

    End Sub

    ''' <summary>Enterを押したときの挙動</summary>
    ''' <remarks>テキストボックスでEnterを押すと、次のテキストボックスにアクティブを移動します。
    ''' 　最後のテキストボックスでは検索ボタンにフォーカスが移ります。</remarks>
    Private Sub frmSinseisyoSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim blnKeepEnter As Boolean

        ' Enter in a TextBox or ComboBox moves focus with SelectNextControl, forward normally and
        ' backward with Shift+Enter. It stops only at tab stops, enters nested containers, and
        ' wraps around. On other controls, such as buttons, Enter is left to the control.
        If e.KeyCode = Keys.Enter Then

            blnKeepEnter = True

            If TypeOf Me.ActiveControl Is TextBox Or TypeOf Me.ActiveControl Is ComboBox Then
                blnKeepEnter = False
            End If

            If blnKeepEnter = False Then
                Call Me.SelectNextControl(Me.ActiveControl, _
                                          Not (e.Modifiers = Keys.Shift),
                                          True, True, True)
            End If
        End If
    End Sub

    ''' <summary>画面の初期表示、クリア時に初期状態に戻す関数</summary>
    ''' <returns>Error時 False.正常終了 True</returns>
    ''' <remarks>Loadイベント、クリアボタンイベントに絡んでいます。</remarks>
    Private Function dispSet() As Boolean
        Const cThisProcName As String = "(dispSet)"                 'プロシージャ名

        Try

            '一応gridクリア
            dt.Clear()

            ' A new table is built rather than reusing the cleared one, so the columns are always
            ' these seven in idxR order. Binding it generates the grid columns in that order, and
            ' the blocks below address them by index.
            dt = New DataTable
            dt.Columns.Add(New DataColumn("受給資格者番号", GetType(String)))
            dt.Columns.Add(New DataColumn("受給者氏名（カナ）", GetType(String)))
            dt.Columns.Add(New DataColumn("受給者氏名（漢字）", GetType(String)))
            dt.Columns.Add(New DataColumn("診療年月", GetType(String)))
            dt.Columns.Add(New DataColumn("点数", GetType(String)))
            dt.Columns.Add(New DataColumn("自己負担額", GetType(String)))
            dt.Columns.Add(New DataColumn("行番号", GetType(String)))

            dgvSearchResult.DataSource = dt

            With dgvSearchResult

                With .Columns(idxRJyukyusyaNo)
                    .Width = 113
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    ' Only the number column sorts on a header click. Sorting changes the view,
                    ' not dt.Rows, which the delete path relies on.
                    .SortMode = DataGridViewColumnSortMode.Automatic

                End With

                With .Columns(idxRNameKana)
                    .Width = 145
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .SortMode = DataGridViewColumnSortMode.NotSortable

                End With

                With .Columns(idxRNameKanji)
                    .Width = 145
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                End With

                With .Columns(idxRSinryoYM)
                    .Width = 70
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .SortMode = DataGridViewColumnSortMode.NotSortable

                End With

                With .Columns(idxRTensu)
                    .Width = 92
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .SortMode = DataGridViewColumnSortMode.NotSortable

                End With

                With .Columns(idxRIchibufutan)
                    .Width = 88
                    .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .ReadOnly = True
                    .SortMode = DataGridViewColumnSortMode.NotSortable

                End With

                '行番号は非表示にする
                With .Columns(idxRGyoNo)
                    ' The line number stays in the bound data while hidden, so Cell_Select and
                    ' delete can read it from the selected row.
                    .Visible = False
                End With

                ' A click selects the whole row, so the delete and select paths look for the
                ' selected cell in the line-number column.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            End With

            txtSerchJyukyusyaNo.Text = ""
            txtSerchNameKana.Text = ""
            lblKensu.Text = "検索結果："
            btnSelect.Enabled = False           '選択ボタンを押すまで使えない
            btnDelete.Enabled = False
            btnOutCSV.Enabled = False

            'カーソルを置く
            txtSerchJyukyusyaNo.Select()


        Catch ex As Exception
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The caller stops on False without changing the buttons itself.
            Return False
        End Try

        Return True
    End Function

    ''' <summary>dgvSearchResultにデータをセットする関数</summary>
    ''' <returns>True False</returns>
    ''' <param name="aryData">配列形式で渡される申請書マスタ一行データ</param>
    ''' <param name="cntGyo">行数</param>
    ''' <remarks>申請書マスタを読んで繰り返し行による表示内容を決めて表示する。
    ''' 　入力内容が資格者番号、受給者氏名（カナ・漢字）、診療年月、点数、自己負担額と長くなったもの。
    ''' 　・・・のはずだったのですが、データグリッドではフィールドを数値で指定するため、結局数値で指定する周りくどいプログラムです。
    ''' 　 代替の方法をご教授願います。
    '''　　 できれば以下の数値指定を文字指定にしたいところ。
    ''' 　     　idxRJyukyusyaNo、idxRNameKana、idxRNameKanji、idxRSinryoYM、idxRTensu、idxRIchibufutan、idxRGyoNo
    ''' 　     　ヘッダー名／ヘッダー番号　漢字とかは受け取りにくい奴です。
    ''' </remarks>
    Private Function setGrid(ByVal aryData() As String, ByVal cntGyo As Integer) As Boolean
        Const cThisProcName As String = "(setGrid)"                'プロシージャー名


        Try
            ' The row takes dt's current schema, which dispSet defined.
            dr = dt.NewRow

            ' File field indices are mapped to grid positions here. A line with too few fields
            ' fails on one of these reads before the row or its export entry is added, and the
            ' message is shown from this function.
            dr(idxRJyukyusyaNo) = aryData(idxJyukyusyaNo)
            dr(idxRNameKana) = aryData(idxNameKana)
            dr(idxRNameKanji) = aryData(idxNameKanji)
            dr(idxRSinryoYM) = aryData(idxSinryogetu)
            dr(idxRTensu) = aryData(idxTensu)
            dr(idxRIchibufutan) = aryData(idxIchibufutan)
            '行番号
            dr(idxRGyoNo) = cntGyo
            ' The row and its export line are added in the same call, so dt row i and aryOutCSV
            ' item i come from the same file line.
            dt.Rows.Add(dr)

            ' The full parsed line is rejoined with commas for the CSV export, quoted where a field
            ' needs it as in the claim file.
            aryOutCSV.Add(CsvJoin(aryData))


        Catch ex As Exception
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>選択行を取得する関数</summary>
    ''' <returns>True False</returns>
    ''' <remarks>選択されているインデックス6の行を保存します。
    ''' 　選択は既に資格者番号に直されています。
    ''' 　申請書情報編集はここで記録されている資格者番号を元に作動します。
    ''' </remarks>
    Private Function Cell_Select() As Boolean

        Const cThisProcName As String = "(Cell_Select)"
        Dim aryTarget() As String                       '申請書ファイル行格納
        Dim celSelect As DataGridViewCell               'DataGridViewCellにキャストして記録用
        Dim flgSelect As Boolean = False                '選択行ありフラグ

        Try

            '選択行の行番号を取得する
            For Each celSelect In dgvSearchResult.SelectedCells
                ' The line number in the hidden column becomes intSyuseiKey, the key the edit form
                ' and the delete path work from.
                If celSelect.ColumnIndex = idxRGyoNo Then
                    intSyuseiKey = CInt(dgvSearchResult(celSelect.ColumnIndex, celSelect.RowIndex).Value)
                    flgSelect = True
                    Exit For
                End If
            Next

            ' With no row selected, the key left from before would open another record.
            If flgSelect = False Then
                Return False
            End If

            'データグリッドの結果から入力する行だけをピックアップできるようにする
            inFile = New FileIO.TextFieldParser(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, System.Text.Encoding.Default)
            ' The master is reread because arySinseisyo needs every field of the line, and the
            ' grid holds only six of them.
            inFile.TextFieldType = FileIO.FieldType.Delimited
            inFile.SetDelimiters(",")

            'ヘッダースルー
            inFile.ReadLine()

            ' Numbering restarts at 0 with the header skipped, the same scheme setGrid's numbers
            ' came from.
            cntGyo = 0

            Do Until inFile.EndOfData

                aryTarget = inFile.ReadFields()
                cntGyo += 1

                ' Example: key 2 copies the second data line's fields into arySinseisyo, and the
                ' loop stops there.
                If intSyuseiKey = cntGyo Then

                    arySinseisyo = aryTarget

                    Exit Do

                Else
                    'スルー

                End If

            Loop

            ' The reader is closed before returning True.
            inFile.Close()
            inFile.Dispose()

        Catch ex As Exception
            If inFile IsNot Nothing Then inFile.Close()
            MessageBox.Show(ex.Message, cThisProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

End Class
