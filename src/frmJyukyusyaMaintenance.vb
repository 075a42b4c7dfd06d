' Edits one record of the comma-separated master file, chosen by the shared record number
' intSyuseiKey and held in the shared aryJyukyusya array. Load clears the screen and fills it from
' that array. The update button normalizes the inputs back into the array, runs the field check,
' and rejects a number already used by another master row. It then has Jyukyusya_Maintenance back
' up the master and rewrite it with that one row replaced. Closing the form by any path shows the
' search form again, and the KeyPress handlers keep the numeric fields to digits.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Text
Imports System.Globalization.CultureInfo

Public Class frmJyukyusyaMaintenance
    Private Sub frmJyukyusyaMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 初期表示
        If txtClear() = False Then
            Exit Sub
        End If
        ' キー制御
        Me.KeyPreview = True
        ' 生年月日の分割
        BirthPart(aryJyukyusya(idxBirth))
        ' 性別（数→漢字）
        If aryJyukyusya(idxSex) <> "" Then
            sexChangeN(aryJyukyusya(idxSex))
        Else
            strSex = ""
        End If
        ' 画面へ表示
        txtJyukyusyaNo.Text = aryJyukyusya(idxJyukyusyaNo)               '受給資格者番号
        txtNengo.Text = aryBirth(idxNengo)                  '生年月日（和暦）：年号
        txtYear.Text = aryBirth(idxYear)                    '生年月日（和暦）：年
        cmbMonth.Text = aryBirth(idxMonth)                  '生年月日（和暦）：月
        cmbDay.Text = aryBirth(idxDay)                      '生年月日（和暦）：日
        cmbSex.Text = strSex                                '性別
        txtNameKana.Text = aryJyukyusya(idxNameKana)                  '受給資格者氏名（カナ）
        txtNameKanji.Text = aryJyukyusya(idxNameKanji)                 '受給資格者氏名（漢字）
        txtHokensyaNo.Text = aryJyukyusya(idxHokensyaNo)                '被保険者証：保険者番号
        txtHihoKigou.Text = aryJyukyusya(idxHihoKigou)                 '被保険者証：記号
        txtHihoNo.Text = aryJyukyusya(idxHihoNo)                    '被保険者証：番号
    End Sub

    Private Sub btnSyusei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSyusei.Click
        ' エラーメッセージ
        lstErrMsg.Items.Clear()
        ' Drops messages left from an earlier click so the list shows only this attempt's results.
        aryJksErrMsg.Clear()

        Dim cntData As Integer = 0

        ' 性別（漢字→数）
        sexChangeS(cmbSex.Text)

        ' 生年月日(和暦）
        strBirth = txtNengo.Text + txtYear.Text.PadLeft(2, "0"c) + cmbMonth.Text.PadLeft(2, "0"c) + cmbDay.Text.PadLeft(2, "0"c)

        '【データセットの準備】
        aryJyukyusya(idxJyukyusyaNo) = txtJyukyusyaNo.Text                                                   ' 受給資格者番号
        ' Converts hiragana input to katakana, and the next line narrows it to half-width, so kana
        ' typed in either form is stored as half-width katakana.
        aryJyukyusya(idxNameKana) = StrConv(txtNameKana.Text, VbStrConv.Katakana)                         ' 受給資格者氏名（カナ）
        aryJyukyusya(idxNameKana) = StrConv(aryJyukyusya(idxNameKana), VbStrConv.Narrow)                            ' 受給資格者氏名（カナ）：半角
        aryJyukyusya(idxNameKanji) = txtNameKanji.Text                                                     ' 受給資格者氏名（漢字）
        aryJyukyusya(idxSex) = strSex                                                                ' 性別
        aryJyukyusya(idxBirth) = strBirth                                                              ' 生年月日（和暦）
        ' Padding happens before narrowing and counts characters, so "1234" becomes "00001234"; a
        ' value of eight or more characters is left unpadded.
        aryJyukyusya(idxHokensyaNo) = StrConv(txtHokensyaNo.Text.PadLeft(8, "0"c), VbStrConv.Narrow)        ' 保険者番号：半角
        aryJyukyusya(idxHihoKigou) = StrConv(txtHihoKigou.Text, VbStrConv.Wide)                            ' 被保険者証：記号：全角
        aryJyukyusya(idxHihoNo) = StrConv(txtHihoNo.Text, VbStrConv.Narrow)                             ' 被保険者証：番号：半角

        '【エラーチェック】
        '   受給者項目チェック
        If Jyukyusya_Komoku_Check(aryJyukyusya) = False Then
            Exit Sub
        End If

        '   受給者マスタ登録済みデータチェック
        If System.IO.File.Exists(CST_MST_DIR & strJyukyusyaMST) Then
            Dim objDataReader As TextFieldParser = New TextFieldParser(CST_MST_DIR & strJyukyusyaMST, System.Text.Encoding.Default)
            objDataReader.TextFieldType = FieldType.Delimited
            objDataReader.SetDelimiters(",")

            ' The header is consumed here, so cntData counts data rows from 1, the same numbering
            ' intSyuseiKey uses.
            objDataReader.ReadLine()            ' 先頭（見出し行）の読み飛ばし
            ' マスタデータ数分処理
            ' A line the parser cannot read ends the edit with the message and rewrites nothing;
            ' the master is released.
            Try
                While objDataReader.EndOfData = False
                    cntData = cntData + 1
                    Dim readData As String() = objDataReader.ReadFields()

                    If readData(idxJyukyusyaNo) = aryJyukyusya(idxJyukyusyaNo) Then      ' マスタデータ内に同一データが存在した場合
                        ' A match at the row being edited is the record itself and is ignored. For
                        ' example, when editing row 3, a match on row 3 passes, but a match on row
                        ' 5 records the duplicate error and stops the scan.
                        If cntData = intSyuseiKey Then         ' 修正レコード番号と現在番号が同じ場合
                        Else
                            aryJksErrMsg.Add("【受給者番号】 入力された受給者番号はすでに登録されています。")
                            Exit While
                        End If
                    End If
                End While
            Catch ex As Exception
                objDataReader.Close()
                MessageBox.Show(ex.Message, "(btnSyusei_Click)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            objDataReader.Close()
            objDataReader.Dispose()
        End If

        '【データ更新】
        If aryJksErrMsg.Count <> 0 Then                                                         ' エラーがあった場合
            Dim Cnt As Integer
            For Cnt = 0 To aryJksErrMsg.Count - 1                                               ' エラー内容の表示
                lstErrMsg.Items.Add(aryJksErrMsg(Cnt))
            Next
        Else
            If MessageBox.Show("表示された受給者情報で修正します。", "修正確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The backup is deleted only after a successful rewrite, so after a failure the backup
            ' file still holds the master as it was before the edit.
            If Jyukyusya_Maintenance(aryJyukyusya) = False Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
            Else
                Me.Cursor = System.Windows.Forms.Cursors.Default
                System.IO.File.Delete(CST_MST_DIR & strJyukyusyaMST_BK)                         ' マスタバックアップデータ削除
                MessageBox.Show("修正しました。", "完了確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Closing raises FormClosing, which brings the search form back.
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmJyukyusyaMaintenance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for the close button, after a successful update, and when the window is closed
        ' directly.
        My.Forms.frmJyukyusyaSearch.Show()                                                      ' 戻り(検索画面へ)
    End Sub

    Private Sub frmJyukyusyaMaintenance_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'Enterキーが押されたか調べる
        If e.KeyCode = Keys.Enter Then
            'コントロール（テキスト、コンボボックス）でない場合、次のコントロールへ（フォーカス）
            Dim blnMove As Boolean = True

            ' Enter inside a text box or combo box moves nothing; only other focused controls pass
            ' focus on.
            If TypeOf Me.ActiveControl Is TextBox Or _
                TypeOf Me.ActiveControl Is ComboBox Then
                blnMove = False
            End If

            If blnMove = True Then
                'Shiftキーが押されているか調べる
                Dim blnForward As Boolean
                ' Only Shift alone reverses direction; any other modifier combination moves
                ' forward.
                blnForward = Not (e.Modifiers = Keys.Shift)
                '前か後のコントロールにフォーカスを移動する
                Me.SelectNextControl(Me.ActiveControl, blnForward, True, True, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the master to the backup file, overwriting any earlier backup, then reads the backup
    ''' and rewrites the master from scratch. The header and every raw line are copied as they are,
    ''' except data row intSyuseiKey, which becomes aryData joined with commas. If intSyuseiKey is
    ''' beyond the last row, the master is rewritten unchanged. Any exception shows a message and
    ''' returns False.
    ''' </summary>
    Public Function Jyukyusya_Maintenance(ByVal aryData As Object) As Boolean
        Const cstFuncName As String = "(Jyukyusya_Maintenance)"                                 '本関数名

        Dim cntData As Integer = 0
        Dim strLine As String
        Try
            System.IO.File.Copy(CST_MST_DIR & strJyukyusyaMST, CST_MST_DIR & strJyukyusyaMST_BK, True)                      ' マスタバックアップ
            Dim objDataReader As TextFieldParser = New TextFieldParser(CST_MST_DIR & strJyukyusyaMST_BK, System.Text.Encoding.Default)
            objDataReader.TextFieldType = FieldType.Delimited
            objDataReader.SetDelimiters(",")
            Dim fp As StreamWriter = New StreamWriter(CST_MST_DIR & strJyukyusyaMST, False, System.Text.Encoding.Default)

            fp.WriteLine(objDataReader.ReadLine)            '先頭（見出し行）の書込
            Do Until objDataReader.EndOfData = True
                strLine = objDataReader.ReadLine
                cntData = cntData + 1
                ' Rows are counted by physical line from 1 after the header, matching the
                ' numbering in the duplicate scan.
                If cntData = intSyuseiKey Then              ' 修正レコードの場合
                    fp.WriteLine(Join(aryData, ","))        ' 修正データ書込
                Else
                    fp.WriteLine(strLine)                    ' レコード書込
                End If
            Loop
            objDataReader.Close()
            objDataReader.Dispose()
            fp.Close()
            fp.Dispose()

        Catch ex As Exception
            '例外が発生した時の処理
            MessageBox.Show(ex.Message, cstFuncName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        '正常終了時はTrueを返す
        Return True
    End Function

    ''' <summary>
    ''' Clears the error list and every input, and resets each combo's SelectedIndex to -1 so no
    ''' item stays selected. It then puts focus on the number box. It returns False only when an
    ''' exception is raised, and Load uses that result to stop early.
    ''' </summary>
    Public Function txtClear() As Boolean
        Const cstFuncName As String = "(txtClear)"                          '本関数名

        Try
            '全てのテキストボックス・コンボボックスをクリアする
            lstErrMsg.Items.Clear()                                         ' エラーメッセージ
            aryJksErrMsg.Clear()

            txtJyukyusyaNo.Text = ""                                        ' 受給資格者番号
            txtNengo.Text = ""                                              ' 生年月日（和暦）：年号
            txtYear.Text = ""                                               ' 生年月日（和暦）：年
            cmbMonth.Text = ""                                              ' 生年月日（和暦）：月
            cmbMonth.SelectedIndex = -1
            cmbDay.Text = ""                                                ' 生年月日（和暦）：日
            cmbDay.SelectedIndex = -1
            cmbSex.Text = ""                                                ' 性別
            cmbSex.SelectedIndex = -1
            txtNameKana.Text = ""                                           ' 氏名（半角ｶﾅ）
            txtNameKanji.Text = ""                                          ' 氏名（漢字）
            txtHokensyaNo.Text = ""                                         ' 保険者番号
            txtHihoKigou.Text = ""                                          ' 被保険者証：記号
            txtHihoNo.Text = ""                                             ' 被保険者証：番号
            txtJyukyusyaNo.Select()
        Catch ex As Exception
            '例外が発生した時の処理
            MessageBox.Show(ex.Message, cstFuncName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        '正常終了時はTrueを返す
        Return True
    End Function

    ' 数字以外は入力不可
    Private Sub txtJyukyusyaNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJyukyusyaNo.KeyPress
        ' Only the digits 0–9 and Backspace get through; setting Handled discards any other key
        ' before it reaches the box.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
                e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ' 数字以外は入力不可
    Private Sub txtNengo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNengo.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
                e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ' 数字以外は入力不可
    Private Sub txtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
            e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ' 数字以外は入力不可
    Private Sub cmbMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
            e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ' 数字以外は入力不可
    Private Sub cmbDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDay.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
            e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ' 数字以外は入力不可
    Private Sub txtHokensyaNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHokensyaNo.KeyPress
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
            e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ' 数字以外は入力不可
    Private Sub txtHihoNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHihoNo.KeyPress
        ' Same digit filter, but a hyphen is also accepted in this number.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
            e.KeyChar <> vbBack And _
                e.KeyChar <> "-" Then
            e.Handled = True
        End If
    End Sub
End Class
