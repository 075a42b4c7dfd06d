' Searches a comma-separated master file by the leading characters of a number and a kana name,
' lists the matches in a grid bound to a DataTable, and lets the user open, delete or export the
' listed records. Each search re-reads the master, skips its header line, and stores each match's
' 1-based data-line position in a hidden column; Cell_Select and btnDelete_Click read that
' position into intSyuseiKey to find the same line again in the file. setGrid keeps aryOutCSV in
' step with the table, one export line per row, and btnOutCSV_Click writes those lines below its
' own header. dispSet rebuilds the empty table and grid columns on load, on clear and after the
' maintenance form closes, leaving the three action buttons disabled until a search finds
' something.
Imports Microsoft.VisualBasic.FileIO.TextFieldParser
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Public Class frmJyukyusyaSearch
    ''' <summary>
    ''' Bound to dgvSearchResult; dispSet replaces it with a new table, so the grid must be bound
    ''' again after each replacement.
    ''' </summary>
    Private dt As New DataTable
    ''' <summary>
    ''' Scratch row reused by setGrid for each match.
    ''' </summary>
    Private dr As DataRow

    ''' <summary>
    ''' Column positions in dt and the grid, fixed by the order in which dispSet adds the columns;
    ''' the idx names without R index fields of a parsed master line instead.
    ''' </summary>
    Private Const idxRJyukyusyaNo As Integer = 0
    Private Const idxRNameKana As Integer = 1
    Private Const idxRNameKanji As Integer = 2
    Private Const idxRBirth As Integer = 3
    Private Const idxRHokensyaNo As Integer = 4
    ''' <summary>
    ''' Hidden column holding the record's data-line position in the master, the key used by select
    ''' and delete.
    ''' </summary>
    Private Const idxRGyoNo As Integer = 5

    ''' <summary>
    ''' Shared parser and writer, opened again by each method that reads or rewrites the master.
    ''' </summary>
    Private inFile As Microsoft.VisualBasic.FileIO.TextFieldParser
    Private outFile As System.IO.StreamWriter
    ''' <summary>
    ''' Counts data lines read after the header, so the first record is 1; this count is the key
    ''' stored in the hidden column.
    ''' </summary>
    Private cntGyo As Integer
    ''' <summary>
    ''' Total lines and matches of the last search, shown in lblKensu and lowered by one on each
    ''' delete.
    ''' </summary>
    Private cntAll As Integer = 0
    Private cntSelect As Integer = 0
    ''' <summary>
    ''' One export line per row of dt, in the same order as dt.Rows, so a row's table index is also
    ''' its index here.
    ''' </summary>
    Private aryOutCSV As New ArrayList()

    '---------------------------------------------------------------------------------------
    '　機能：ロード処理
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub frmJyukyusyaSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the form's KeyDown handler see Enter before the focused control does.
        Me.KeyPreview = True

        ' dispSet has already shown its own error when it returns False.
        If dispSet() = False Then
            Exit Sub
        End If

        lblKensu.Text = "検索結果："

        If btnSelect.Enabled = True Then
            btnSelect.Enabled = False
        End If
        If btnDelete.Enabled Then
            btnDelete.Enabled = False
        End If
        If btnOutCSV.Enabled Then
            btnOutCSV.Enabled = False
        End If

        Exit Sub

    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：検索
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim msgTitle As String = "(btnSearch)"

        Dim sLenJno As Integer = 0              '検索条件（長さ）
        Dim sLenName As Integer = 0             '検索条件（長さ）

        ' Resets rows, counters and export lines so a repeated search does not add to the previous
        ' results.
        Try
            dt.Clear()
            cntGyo = 0
            cntAll = 0
            cntSelect = 0

            aryOutCSV.Clear()

            '対象ありフラグ
            Dim fgHit As Boolean = False

            ' Stops before the parser is opened when the master is missing.
            If File.Exists(CST_MST_DIR & strJyukyusyaMST) = False Then
                Call MessageBox.Show("受給者情報が登録されていません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            '<検索条件生成>
            If txtSerchJyukyusyaNo.Text <> "" Then
                ' The typed length sets how many leading characters of each field are compared, so
                ' this is a prefix match; typing "123" matches "12345" but not "0123".
                sLenJno = Len(txtSerchJyukyusyaNo.Text)
            End If
            If txtSerchNameKana.Text <> "" Then
                sLenName = Len(txtSerchNameKana.Text)
            End If

            inFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_MST_DIR & strJyukyusyaMST, System.Text.Encoding.Default)
            inFile.TextFieldType = FieldType.Delimited
            inFile.SetDelimiters(",")

            ' Skips the header; Cell_Select and the delete rewrite skip it the same way, so all
            ' three count data lines alike.
            inFile.ReadLine()

            While Not inFile.EndOfData
                Dim aryData() As String = inFile.ReadFields()
                Dim sJno As String
                Dim sName As String

                cntAll += 1

                '<検索条件生成>
                If sLenJno = 0 Then
                    ' The placeholder is never compared against: whenever a box is empty, the
                    ' branches below test that box for "" instead.
                    sJno = "Nothing"
                Else
                    ' Left returns the whole field when it is shorter than the length, so a field
                    ' "12" against a typed "123" gives "12" and does not match.
                    sJno = Microsoft.VisualBasic.Left(aryData(idxJyukyusyaNo), sLenJno)
                End If
                If sLenName = 0 Then
                    sName = "Nothing"
                Else
                    sName = Microsoft.VisualBasic.Left(aryData(idxNameKana), sLenName)
                End If

                ' Counted for every data line, matched or not, so the stored key is the line's
                ' position in the master, not in the result list.
                cntGyo += 1
                ' Both boxes empty lists every record; with both filled, both prefixes must match;
                ' with one filled, only that prefix counts.
                If txtSerchJyukyusyaNo.Text = "" And txtSerchNameKana.Text = "" Then
                    Call setGrid(aryData, cntGyo)
                    cntSelect += 1
                    fgHit = True

                ElseIf txtSerchJyukyusyaNo.Text = sJno And txtSerchNameKana.Text = sName Then
                    Call setGrid(aryData, cntGyo)
                    cntSelect += 1
                    fgHit = True

                ElseIf txtSerchJyukyusyaNo.Text = sJno And txtSerchNameKana.Text = "" Then
                    Call setGrid(aryData, cntGyo)
                    cntSelect += 1
                    fgHit = True

                ElseIf txtSerchJyukyusyaNo.Text = "" And txtSerchNameKana.Text = sName Then
                    Call setGrid(aryData, cntGyo)
                    cntSelect += 1
                    fgHit = True

                Else
                End If

            End While

            ' Only a hit rebinds the table and enables the action buttons.
            If fgHit = False Then
                Call MessageBox.Show("該当するデータが見つかりませんでした。", "検索結果", MessageBoxButtons.OK, MessageBoxIcon.Information)
                lblKensu.Text = "検索結果："
            Else
                dgvSearchResult.DataSource = dt
                btnSelect.Enabled = True
                btnDelete.Enabled = True
                btnOutCSV.Enabled = True
                ' With 3 matches among 120 data lines, the label shows 3 and 120.
                lblKensu.Text = "検索結果： " & cntSelect & "件 （全" & cntAll & "件）"
            End If

            ' Releases the master so delete and maintenance can open it.
            inFile.Close()

            inFile.Dispose()

        Catch ex As Exception
            ' The master is released on the way out too.
            If inFile IsNot Nothing Then inFile.Close()
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：クリア
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Returns the form to the same state as just after loading.
        If dispSet() = False Then
            Exit Sub
        End If
    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：CSV出力
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub btnOutCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutCSV.Click
        Dim msgTitle As String = "(btnOutCSV)"
        Dim fbdFile As New FolderBrowserDialog()
        fbdFile.RootFolder = System.Environment.SpecialFolder.Desktop
        ' The dialog opens at the drive root; RootFolder limits browsing to below the desktop.
        fbdFile.SelectedPath = "C:\"
        fbdFile.Description = "保存先フォルダを指定してください。"
        fbdFile.ShowNewFolderButton = False

        Try
            ''フォルダを選択するダイアログを表示する
            If MessageBox.Show("CSVデータを作成します。", "開始確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If fbdFile.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If

            Dim sCSVname As String = fbdFile.SelectedPath
            ' With startIndex Length-1 and count 1, only the last character is checked, so
            ' "D:\out" becomes "D:\out\" while "C:\" stays unchanged.
            If sCSVname.LastIndexOf("\", sCSVname.Length - 1, 1) = -1 Then
                sCSVname = sCSVname & "\"
            End If

            '上書きチェック
            If System.IO.File.Exists(sCSVname & strJyukyusyaOUT) Then
                If MessageBox.Show("既にファイルが存在します。上書きしますか？", "上書き確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) _
                    = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' False truncates any existing file; Encoding.Default is the system ANSI code page,
            ' the same encoding the master is read with.
            outFile = New System.IO.StreamWriter(sCSVname & strJyukyusyaOUT, False, System.Text.Encoding.Default)

            outFile.WriteLine("受給者番号,受給者氏名（カナ）,受給者氏名（漢字）,性別,生年月日,保険者番号,保険者証記号,保険者証番号")

            ' Lines follow the order of dt, not the grid's current sort order.
            If aryOutCSV.Count <> 0 Then
                Dim i As Integer
                For i = 0 To aryOutCSV.Count - 1
                    outFile.WriteLine(aryOutCSV(i))
                Next
            End If

            ' Closing flushes the file before the completion message names it.
            outFile.Close()

            outFile.Dispose()

            Call MessageBox.Show("CSV出力が完了しました。" & vbCrLf & """" & sCSVname & strJyukyusyaOUT & """を確認してください。", "CSV出力完了", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：選択
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim msgTitle As String = "(btnSelect)"
        Try
            ' Cell_Select fills intSyuseiKey and aryJyukyusya from the selected row; False means
            ' no row was selected or the read failed, so the list stays as it is.
            If Cell_Select() = False Then
                Exit Sub
            End If

            ' The search form is hidden while the maintenance form runs modally; execution resumes
            ' here once the dialog closes.
            Me.Hide()

            frmJyukyusyaMaintenance.ShowDialog()

            ' The maintenance form may have changed the master, so the list and its stored line
            ' positions are discarded and the user must search again.
            If dispSet() = False Then
                Exit Sub
            End If

            If btnSelect.Enabled Then
                btnSelect.Enabled = False
            End If
            If btnDelete.Enabled Then
                btnDelete.Enabled = False
            End If
            If btnOutCSV.Enabled Then
                btnOutCSV.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnSelect_Click, but this form stays visible behind the dialog; the row is
    ''' taken from the selected cells, not from e.
    ''' </summary>
    Private Sub dgvSearchResult_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSearchResult.CellDoubleClick
        Dim msgTitle As String = "(cellDoubleClick)"
        Try


            If Cell_Select() = False Then
                Exit Sub
            End If

            frmJyukyusyaMaintenance.ShowDialog()

            If dispSet() = False Then
                Exit Sub
            End If

            If btnSelect.Enabled = True Then
                btnSelect.Enabled = False
            End If
            If btnDelete.Enabled Then
                btnDelete.Enabled = False
            End If
            If btnOutCSV.Enabled Then
                btnOutCSV.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：削除
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim msgTitle = "(btnDelte)"
        Try
            If MessageBox.Show("選択している受給者を削除します。よろしいですか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) _
                = Windows.Forms.DialogResult.Yes Then
                Dim fgSelected As Boolean = False
                ' Only the first selected cell in the line-position column is used, so one record
                ' is deleted per click.
                For Each Dcell As DataGridViewCell In dgvSearchResult.SelectedCells
                    If Dcell.ColumnIndex = idxRGyoNo Then
                        intSyuseiKey = dgvSearchResult(Dcell.ColumnIndex, Dcell.RowIndex).Value
                        fgSelected = True

                        ' Removes the row from the grid's bound table, and so from the grid, before the
                        ' file is rewritten. Its export line goes too: aryOutCSV is in table order, which
                        ' sorting the grid does not change.
                        aryOutCSV.RemoveAt(dt.Rows.IndexOf(CType(dgvSearchResult.CurrentRow.DataBoundItem, DataRowView).Row))
                        CType(dgvSearchResult.CurrentRow.DataBoundItem, DataRowView).Delete()
                        Exit For
                    End If
                Next

                If fgSelected = False Then
                    Exit Sub
                End If

                ' The master is copied aside and then rewritten from the copy, because opening the
                ' StreamWriter with False empties the master.
                System.IO.File.Copy(CST_MST_DIR & strJyukyusyaMST, CST_MST_DIR & strJyukyusyaMST_BK, True)

                inFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_MST_DIR & strJyukyusyaMST_BK, System.Text.Encoding.Default)
                outFile = New System.IO.StreamWriter(CST_MST_DIR & strJyukyusyaMST, False, System.Text.Encoding.Default)

                inFile.TextFieldType = FieldType.Delimited
                inFile.SetDelimiters(",")

                ' The header line is copied through unchanged.
                outFile.WriteLine(inFile.ReadLine())
                cntGyo = 0
                While Not inFile.EndOfData
                    ' ReadLine copies each kept line as raw text, keeping its quoting exactly as
                    ' it was.
                    Dim strLine As String = inFile.ReadLine()

                    cntGyo += 1
                    '<検索条件生成>
                    If intSyuseiKey = cntGyo Then
                    Else
                        outFile.WriteLine(strLine)
                    End If
                End While

                inFile.Close()

                inFile.Dispose()

                outFile.Close()

                outFile.Dispose()

                ' The copy is removed only after both files are closed; an exception before this
                ' point leaves it in place.
                System.IO.File.Delete(CST_MST_DIR & strJyukyusyaMST_BK)

                '削除した行より後ろの行番号を詰める
                For Each row As DataRow In dt.Rows
                    ' Rows after the removed line move up one position, so with key 3 the rows
                    ' holding 5 and 8 become 4 and 7, matching the rewritten file; the row marked
                    ' Deleted is skipped because reading its values would throw.
                    If row.RowState <> DataRowState.Deleted AndAlso CInt(row(idxRGyoNo)) > intSyuseiKey Then
                        row(idxRGyoNo) = CInt(row(idxRGyoNo)) - 1
                    End If
                Next


                Call MessageBox.Show("削除が完了しました。", "削除完了", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Counters are adjusted in place so the label stays correct without another
                ' search.
                cntSelect -= 1
                cntAll -= 1
                lblKensu.Text = "検索結果： " & cntSelect & "件 （全" & cntAll & "件）"
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：閉じる
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Brings the main menu back before this form closes.
        frmMainMenu.Show()
        Me.Close()
    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：Enter時の制御(Tabと同じ動きをさせる)
    '　引数：ByVal sender As System.Object
    '　　　：ByVal e As System.EventArgs
    '　戻値：なし
    '---------------------------------------------------------------------------------------
    Private Sub frmJyukyusyaSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'Enterキーが押されたか調べる
        If e.KeyCode = Keys.Enter Then

            ' Enter moves focus only from a TextBox; on other controls, such as buttons, Enter
            ' keeps its normal effect.
            Dim fgKeepEnter As Boolean = True
            If TypeOf Me.ActiveControl Is TextBox Then
                fgKeepEnter = False
            End If

            If fgKeepEnter = False Then
                ' Backward only when Shift is the only modifier held; Ctrl+Shift+Enter still moves
                ' forward.
                Dim fgForward As Boolean = e.Modifiers <> Keys.Shift
                '次のコントロールへ移動する
                Me.SelectNextControl(Me.ActiveControl, fgForward, True, True, True)
            End If

        End If
    End Sub

    '---------------------------------------------------------------------------------------
    '　機能：データテーブルカラム作成
    '　引数：なし
    '　戻値：True/False=正常終了/異常終了
    '---------------------------------------------------------------------------------------
    Private Function dispSet() As Boolean
        Dim msgTitle As String = "(dispSet)"
        cntGyo = 0

        Try
            ' A new table replaces the old one and its rows; binding it makes the grid create its
            ' columns in the order they are added here.
            dt = New DataTable

            dt.Columns.Add(New DataColumn("受給資格者番号", GetType(String)))
            dt.Columns.Add(New DataColumn("受給者氏名（カナ）", GetType(String)))
            dt.Columns.Add(New DataColumn("受給者氏名（漢字）", GetType(String)))
            dt.Columns.Add(New DataColumn("生年月日", GetType(String)))
            dt.Columns.Add(New DataColumn("保険者番号", GetType(String)))
            ' Integer type lets the delete handler compare and shift line positions numerically.
            dt.Columns.Add(New DataColumn("行番号", GetType(Integer)))

            dgvSearchResult.DataSource = dt

            With dgvSearchResult.Columns(idxRJyukyusyaNo)
                .Width = 113
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                ' Only the number column can be sorted; sorting reorders the grid's view but not
                ' dt.Rows, which aryOutCSV follows.
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            With dgvSearchResult.Columns(idxRNameKana)
                .Width = 145
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With dgvSearchResult.Columns(idxRNameKanji)
                .Width = 145
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With dgvSearchResult.Columns(idxRBirth)
                .Width = 132
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With dgvSearchResult.Columns(idxRHokensyaNo)
                .Width = 118
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                .ReadOnly = True
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With dgvSearchResult.Columns(idxRGyoNo)
                ' Hidden from view; the selection loops still look for a cell in this column to
                ' read the key.
                .Visible = False
            End With

            ' Clicking any cell selects its whole row.
            dgvSearchResult.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            txtSerchJyukyusyaNo.Text = ""
            txtSerchNameKana.Text = ""


            dt.Clear()

            lblKensu.Text = "検索結果："

            btnSelect.Enabled = False
            btnDelete.Enabled = False
            btnOutCSV.Enabled = False

            ' Puts focus in the number box, ready for the next search.
            txtSerchJyukyusyaNo.Select()

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' False makes the calling handler stop.
            Return False
        End Try
        Return True
    End Function

    '---------------------------------------------------------------------------------------
    '　機能：データテーブル生成
    '　引数：aryData() As String　 ：検索結果配列
    '　　　：cntGyo As Integer　　 ：行番号
    '　戻値：True/False=正常終了/異常終了
    '---------------------------------------------------------------------------------------
    Private Function setGrid(ByVal aryData() As String, ByVal cntGyo As Integer) As Boolean
        Dim msgTitle As String = "(setGrid)"
        Try
            ' Copies five fields from their master positions into the table's own column
            ' positions, then adds the line position passed in.
            dr = dt.NewRow
            dr(idxRJyukyusyaNo) = aryData(idxJyukyusyaNo)
            dr(idxRNameKana) = aryData(idxNameKana)
            dr(idxRNameKanji) = aryData(idxNameKanji)
            dr(idxRBirth) = aryData(idxBirth)
            dr(idxRHokensyaNo) = aryData(idxHokensyaNo)
            dr(idxRGyoNo) = cntGyo
            dt.Rows.Add(dr)

            ' The export line is the parsed fields joined again with commas, quoted where a field
            ' needs it as in the master.
            aryOutCSV.Add(CsvJoin(aryData))

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The error has already been shown; btnSearch_Click does not check this result.
            Return False
        End Try
        Return True
    End Function

    '---------------------------------------------------------------------------------------
    '　機能：選択した行から受給者情報メンテナンスへ移行
    '　引数：なし
    '　戻値：True/False=正常終了/異常終了
    '---------------------------------------------------------------------------------------
    Private Function Cell_Select() As Boolean
        Dim msgTitle = "(Cell_Select)"
        Try
            Dim fgSelected As Boolean = False
            ' Takes the key from the hidden cell of the first selected row.
            For Each Dcell As DataGridViewCell In dgvSearchResult.SelectedCells
                If Dcell.ColumnIndex = idxRGyoNo Then
                    intSyuseiKey = dgvSearchResult(Dcell.ColumnIndex, Dcell.RowIndex).Value
                    fgSelected = True
                    Exit For
                End If
            Next

            ' With no row selected, such as after the only listed row was deleted, the key left
            ' from before would open another record.
            If fgSelected = False Then
                Return False
            End If

            ' Re-reads the master so aryJyukyusya receives every field of the record, not just the
            ' five shown in the grid.
            inFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_MST_DIR & strJyukyusyaMST, System.Text.Encoding.Default)
            inFile.TextFieldType = FieldType.Delimited
            inFile.SetDelimiters(",")

            inFile.ReadLine()
            cntGyo = 0
            While Not inFile.EndOfData
                Dim aryData() As String = inFile.ReadFields()

                cntGyo += 1
                '<検索条件生成>
                If intSyuseiKey = cntGyo Then
                    aryJyukyusya = aryData
                    Exit While
                End If
            End While

            inFile.Close()

            inFile.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function
End Class
