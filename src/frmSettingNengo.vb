''' <summary>
''' Loads the era-name master file into a two-column grid and writes the grid back over that file.
''' </summary>
Public Class frmSettingNengo

    '----------------------------------------------------------
    'フォームメンバー定義
    '----------------------------------------------------------
    Dim dt As New DataTable
    Dim dr As DataRow
    Dim inFile As Microsoft.VisualBasic.FileIO.TextFieldParser
    Dim outFile As System.IO.StreamWriter
    Dim strResult As New System.Text.StringBuilder
    Dim aryData As String()

    '----------------------------------------------------------
    'フォーム読み込み
    '----------------------------------------------------------
    Private Sub frmSettingNengo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strfuncName As String = "(frmSettingNengo_Load)"

        Try

            Dim intFieldCnt As Integer

            dt = New DataTable
            dt.Columns.Add(New DataColumn("コード", GetType(String)))
            dt.Columns.Add(New DataColumn("年号", GetType(String)))
            '----------------------------------------------------------
            'テキストファイル読込
            '----------------------------------------------------------
            inFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_MST_DIR & strNengoMST, System.Text.Encoding.Default)
            inFile.TextFieldType = FileIO.FieldType.Delimited
            inFile.SetDelimiters(",")

            intFieldCnt = 0

            'ヘッダー分読み飛ばし
            Call inFile.ReadLine()

            ' The header line is skipped before this loop, and the save writes a header back, so
            ' the file keeps exactly one.
            While inFile.EndOfData = False
                aryData = inFile.ReadFields()
                'DataRowをインスタンス化
                dr = dt.NewRow
                '読み込んだデータをDataRowに追加する。
                dr(idxRCodeNo) = aryData(idxRCodeNo) 'コード
                ' A line with fewer than two fields throws here. The catch releases the file and
                ' shows the message, and the grid stays empty.
                dr(idxRNengo) = aryData(idxRNengo) '年号
                '読み込んだDataRowをDataTableに追加
                dt.Rows.Add(dr)
            End While

            ' Closing releases the file so the save can open it for writing.
            inFile.Close()
            inFile.Dispose()

            ' The grid holds its own two columns and rows, copied from the table: Mono's grid
            ' cannot begin an edit in the new-entry row of a grid bound to a table. Clearing first
            ' drops the rows and columns of an earlier load. RefreshEdit puts the first cell's
            ' value into the edit that Mono began while that row was still empty. The following
            ' blocks set the columns up by index.
            dgvNengoSet.Rows.Clear()
            dgvNengoSet.Columns.Clear()
            dgvNengoSet.Columns.Add("コード", "コード")
            dgvNengoSet.Columns.Add("年号", "年号")
            For Each row As DataRow In dt.Rows
                dgvNengoSet.Rows.Add(row.ItemArray)
            Next
            dgvNengoSet.RefreshEdit()

            '----------------------------------------------------------
            'グリット設定
            '----------------------------------------------------------
            With dgvNengoSet.Columns(0)
                '幅設定
                .Width = 50
                '列ヘッダー文字位置
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                '内容文字位置
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                '並び順　：　昇順
                .SortMode = DataGridViewColumnSortMode.Automatic
                'メモリ解放
            End With

            With dgvNengoSet.Columns(1)
                '幅設定
                .Width = 80
                '列ヘッダー文字位置
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                '並び替え不可
                .SortMode = DataGridViewColumnSortMode.NotSortable
                'メモリ解放
            End With

        Catch ex As Exception
            If inFile IsNot Nothing Then inFile.Close()
            MessageBox.Show(ex.Message, strfuncName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnSyusei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSyusei.Click

        Dim strfuncName As String = "(btn_NengoSyusei)"

        ' The buffer is a form field, so it is emptied on every press.
        strResult.Length = 0

        Try

            If MessageBox.Show("表示された年号を修正します。", _
                               "修正確認", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

                '------------------------------------------------------
                'GridのデータをバッファにADD
                '------------------------------------------------------
                For intGridRowCnt As Integer = 0 To dgvNengoSet.Rows.Count - 2
                    ' Count - 2 skips the grid's new-entry row at the end. Rows go out in
                    ' displayed order, so sorting the code column reorders the file.
                    For intGridColCnt As Integer = 0 To dgvNengoSet.Columns.Count - 1
                        ' Cells never filled hold Nothing, whose text is empty. A row with either
                        ' cell filled ends the line with ",name" and a newline, so a code whose
                        ' name is empty is not run into the next row.
                        If intGridColCnt = (dgvNengoSet.Columns.Count - 1) Then
                            'End of Line
                            If Convert.ToString(dgvNengoSet.Rows(intGridRowCnt).Cells(intGridColCnt).Value) = "" And Convert.ToString(dgvNengoSet.Rows(intGridRowCnt).Cells(0).Value) = "" Then
                                '改行追加しない
                            Else
                                '改行追加
                                strResult.Append("," & Convert.ToString(dgvNengoSet.Rows(intGridRowCnt).Cells(intGridColCnt).Value) & vbNewLine)
                            End If
                        Else
                            If Convert.ToString(dgvNengoSet.Rows(intGridRowCnt).Cells(intGridColCnt).Value) = "" Then
                                '改行追加しない
                            Else
                                strResult.Append(dgvNengoSet.Rows(intGridRowCnt).Cells(intGridColCnt).Value.ToString)
                            End If
                        End If
                    Next
                Next

                '------------------------------------------------------
                '結果ファイル出力
                '------------------------------------------------------

                outFile = New System.IO.StreamWriter(CST_MST_DIR & strNengoMST, False, System.Text.Encoding.Default)

                'ヘッダー
                outFile.WriteLine("コード番号,年号名")
                ' The file is replaced whole, header first, in the same Encoding.Default used to
                ' read it.
                outFile.Write(strResult.ToString)

                outFile.Close()
                outFile.Dispose()

            Else
                Exit Sub
            End If

            MessageBox.Show("修正が完了しました。", "修正完了", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The form closes only after a full write. On an error it stays open with the edits.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, strfuncName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


End Class
