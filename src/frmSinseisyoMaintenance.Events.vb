' Handles the events of a form that edits one existing record of a comma-separated file. The save
' button copies every control into arySinseisyo and runs the item checks. It runs the related
' check only when those raise no messages. Messages are listed in lstErrMsg; otherwise the user
' confirms and Sinseisyo_Maintenance rewrites the file with the data row at position intSyuseiKey
' replaced. After a successful write the controls are cleared, the working copy is deleted and the
' form closes, and every close shows frmSinseisyoSearch. Key handlers make Enter move focus and
' limit most input boxes to digits.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmSinseisyoMaintenance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in fixed stages: clear old messages, build the record, item checks, related check,
    ''' confirmation, file write, reset and close. A check function returning False ends the handler
    ''' at once with nothing added to lstErrMsg. The related check is reached only when both
    ''' item-check lists are empty, so its messages never appear together with the others.
    ''' </summary>
    Private Sub btnSyusei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSyusei1.Click
        '各項目のエラーチェック
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' Cleared first so the list and the three message collections hold only results from this
        ' press.
        lstErrMsg.Items.Clear()
        aryJksErrMsg.Clear()
        arySssErrMsg.Clear()
        aryKanErrMsg.Clear()
        ' Runs on the current cmbSex text before strSex is copied into the record at idxSex.
        Call sexChangeS(cmbSex.Text)

        ' Joins the txtNengo text with a two-digit year, month and day; for example "4", "5", "3"
        ' and "12" give "4050312". PadLeft only adds zeros and never trims, so a three-digit year
        ' stays three digits and lengthens the value.
        strBirth = txtNengo.Text & txtYear.Text.PadLeft(2, "0"c) & cmbMonth.Text.PadLeft(2, "0"c) & cmbDay.Text.PadLeft(2, "0"c)

        ' Each control lands in the slot given by its idx constant; Join writes the array in slot
        ' order, so these constants fix the column order of the rewritten line.
        arySinseisyo(idxJyukyusyaNo) = txtJyukyusyaNo.Text
        ' Two passes: hiragana becomes katakana here, then the next line makes it half-width, so
        ' "やまだ" is stored as "ﾔﾏﾀﾞ".
        arySinseisyo(idxNameKana) = StrConv(txtNameKana.Text, VbStrConv.Katakana)
        arySinseisyo(idxNameKana) = StrConv(arySinseisyo(idxNameKana), VbStrConv.Narrow)
        arySinseisyo(idxNameKanji) = txtNameKanji.Text
        arySinseisyo(idxSex) = strSex
        arySinseisyo(idxBirth) = strBirth
        ' Left-padded to eight characters, so "1234" becomes "00001234"; longer input is kept as
        ' typed.
        arySinseisyo(idxHokensyaNo) = txtHokensyaNo.Text.PadLeft(8, "0"c)
        ' Converted to full-width characters, the opposite width from the kana name.
        arySinseisyo(idxHihoKigou) = StrConv(txtHihoKigou.Text, VbStrConv.Wide)
        arySinseisyo(idxHihoNo) = txtHihoNo.Text
        arySinseisyo(idxToriatukai) = txtToriatukai.Text
        arySinseisyo(idxSinryogetu) = txtSinryogetu.Text
        arySinseisyo(idxIryoCode) = txtIryoCode.Text
        ' Padded to two characters, so "1" is stored as "01"; cmbKyufu gets the same treatment
        ' below.
        arySinseisyo(idxSinryoka) = cmbSinryoka.Text.PadLeft(2, "0"c)
        arySinseisyo(idxNyugai) = cmbNyugai.Text
        arySinseisyo(idxHiho) = cmbHiho.Text
        arySinseisyo(idxHonnin) = cmbHonnin.Text
        arySinseisyo(idxCyoki) = cmbCyoki.Text
        arySinseisyo(idxKyufu) = cmbKyufu.Text.PadLeft(2, "0"c)
        arySinseisyo(idxNissu) = txtNissu.Text
        arySinseisyo(idxTensu) = txtTensu.Text
        arySinseisyo(idxIchibufutan) = txtIchibufutan.Text
        arySinseisyo(idxKouhi1HoubetuNo) = txtKouhi1HoubetuNo.Text
        arySinseisyo(idxKouhi1Nissu) = txtKouhi1Nissu.Text
        arySinseisyo(idxKouhi1Tensu) = txtKouhi1Tensu.Text
        arySinseisyo(idxKouhi1Futan) = txtKouhi1Futan.Text
        arySinseisyo(idxKouhi2HoubetuNo) = txtKouhi2HoubetuNo.Text
        arySinseisyo(idxKouhi2Nissu) = txtKouhi2Nissu.Text
        arySinseisyo(idxKouhi2Tensu) = txtKouhi2Tensu.Text
        arySinseisyo(idxKouhi2Futan) = txtKouhi2Futan.Text
        arySinseisyo(idxSyokuKai) = txtSyokuKai.Text
        arySinseisyo(idxSyokuRyoyo) = txtSyokuRyoyo.Text
        arySinseisyo(idxSyokuFutan) = txtSyokuFutan.Text
        arySinseisyo(idxKouSyoku1Kai) = txtKouSyoku1Kai.Text
        arySinseisyo(idxKouSyoku1Ryoyo) = txtKouSyoku1Ryoyo.Text
        arySinseisyo(idxKouSyoku1Futan) = txtKouSyoku1Futan.Text
        arySinseisyo(idxKouSyoku2Kai) = txtKouSyoku2Kai.Text
        arySinseisyo(idxKouSyoku2Ryoyo) = txtKouSyoku2Ryoyo.Text
        arySinseisyo(idxKouSyoku2Futan) = txtKouSyoku2Futan.Text

        ' Both item checks receive the same array, and a False return stops here before any
        ' message is listed.
        If Jyukyusya_Komoku_Check(arySinseisyo) = False Then Exit Sub

        If Sinseisyo_Komoku_Check(arySinseisyo) = False Then Exit Sub

        '結果をメッセージに表示する
        If aryJksErrMsg.Count <> 0 Or arySssErrMsg.Count <> 0 Then
            For i = 0 To aryJksErrMsg.Count - 1
                lstErrMsg.Items.Add(aryJksErrMsg(i))
            Next
            For j = 0 To arySssErrMsg.Count - 1
                lstErrMsg.Items.Add(arySssErrMsg(j))
            Next
        Else
            ' Runs only once every field has passed its own check.
            If Sinseisyo_Kanren_Check(arySinseisyo) = False Then Exit Sub

            If aryKanErrMsg.Count <> 0 Then
                For k = 0 To aryKanErrMsg.Count - 1
                    lstErrMsg.Items.Add(aryKanErrMsg(k))
                Next
            Else
                ' Answering No leaves the file and the controls untouched so the user can keep
                ' editing.
                If MessageBox.Show("表示された申請書情報で修正します。", "修正確認", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Information) = _
                    Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' The wait cursor covers the file rewrite and the reset, and each exit below
                ' restores the default cursor.
                Me.Cursor = Cursors.WaitCursor

                '申請書情報の修正を行う
                If Sinseisyo_Maintenance(arySinseisyo) = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' A failed reset also stops before the working copy is deleted and the form is
                ' closed.
                If txtClear() = False Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' Restored before the completion box so the normal pointer is shown over it.
                Me.Cursor = Cursors.Default

                'ﾜｰｸファイル削除
                System.IO.File.Delete(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST_BK)
                ' Reached only when both the write and the reset succeeded, after the working copy
                ' made by Sinseisyo_Maintenance has been deleted.
                MessageBox.Show("完了しました。", "完了確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Closing raises FormClosing, which shows frmSinseisyoSearch again.
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the same route back to the search form as a successful save.
    ''' </summary>
    Private Sub btnClose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose1.Click
        Me.Close()
    End Sub

    Private Sub frmSinseisyoMaintenance_FormClosing(ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                            Handles Me.FormClosing
        ' Runs on every close, whether from a button or the window frame, so the search form is
        ' shown each time this form goes away.
        My.Forms.frmSinseisyoSearch.Show()
    End Sub

    Private Sub frmSinseisyoMaintenance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter in a text box or combo box acts like Tab; in any other control the key is left
        ' alone.
        If e.KeyCode = Keys.Enter Then
            Dim bKeepEnter As Boolean = True
            If TypeOf Me.ActiveControl Is TextBox Or TypeOf Me.ActiveControl Is ComboBox Then
                bKeepEnter = False
            End If
            If Not bKeepEnter Then
                ' Only Shift alone moves backward; Ctrl+Enter or Ctrl+Shift+Enter moves forward,
                ' because Modifiers must equal Keys.Shift exactly. With tabStopOnly, nested and
                ' wrap all True, focus skips non-tab-stop controls, enters containers and wraps
                ' from the last control to the first.
                Dim bForward As Boolean = e.Modifiers <> Keys.Shift
                Me.SelectNextControl(Me.ActiveControl, bForward, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the whole file, replacing one data row with the joined array. The master is first
    ''' copied to strSinseisyoMST_BK, overwriting any older copy, and all reading then comes from
    ''' that copy. Returns False after showing the error message.
    ''' </summary>
    Public Function Sinseisyo_Maintenance(ByVal aryData As Object) As Boolean
        'テキストファイル読み込み
        '申請書情報テキストファイルがない場合はリターン（処理終了）
        Dim strProcName As String = "(Sinseisyo_Maintenance)"
        ' Declared outside Try so the Catch can close whichever of the two was opened.
        Dim FS1 As FileIO.TextFieldParser = Nothing
        Dim FS2 As StreamWriter = Nothing
        Try
            Dim i As Integer = 0
            File.Copy(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST_BK, True)

            ' Encoding.Default is the system ANSI code page, and the writer uses the same
            ' encoding, so unchanged lines are written back in the form they were read.
            FS1 = New FileIO.TextFieldParser(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST_BK, System.Text.Encoding.Default)
            FS1.TextFieldType = FieldType.Delimited
            FS1.SetDelimiters(",")
            ' Opening with append set to False empties the master immediately, which is why the
            ' rows must be read from the copy.
            FS2 = New StreamWriter(CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, False, System.Text.Encoding.Default)

            '1行目（ヘッダー部）はそのまま書き込む
            FS2.WriteLine(FS1.ReadLine)

            ' i counts data rows only, starting at 1 for the first line after the header, so
            ' intSyuseiKey is a 1-based data row number. With intSyuseiKey = 3, the third record
            ' line is replaced and all others are copied unchanged. A key of 0 or past the last
            ' row matches nothing, and the file is rewritten as it was.
            Do Until FS1.EndOfData
                Dim strLine As String = FS1.ReadLine
                i = i + 1
                If i = intSyuseiKey Then
                    ' The replacement line is the array elements joined with commas in slot order,
                    ' with no quoting added.
                    FS2.WriteLine(Join(aryData, ","))
                Else
                    FS2.WriteLine(strLine)
                End If
            Loop
            ' Both are closed before returning, so the master is flushed and released before the
            ' caller deletes the copy.
            FS1.Close()
            FS1.Dispose()
            FS2.Close()
            FS2.Dispose()
        Catch ex As Exception
            ' On failure the master holds only the lines written so far. The copy still holds the
            ' earlier contents, because the caller deletes it only after success.
            If FS1 IsNot Nothing Then FS1.Close()
            If FS2 IsNot Nothing Then FS2.Close()
            MessageBox.Show(ex.Message, strProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Resets every input for another entry and clears the four message holders. Returns False
    ''' after showing the error if any assignment throws.
    ''' </summary>
    Public Function txtClear() As Boolean
        Dim strProcName As String = "(txtClear)"
        Try
            lstErrMsg.Items.Clear()
            aryJksErrMsg.Clear()
            arySssErrMsg.Clear()
            aryKanErrMsg.Clear()
            txtToriatukai.Text = ""
            txtIryoCode.Text = ""
            txtSinryogetu.Text = ""
            txtJyukyusyaNo.Text = ""
            txtNameKana.Text = ""
            txtNameKanji.Text = ""
            cmbSex.Text = ""
            ' Text and SelectedIndex are both reset, so neither a typed value nor a selected item
            ' remains in the combo.
            cmbSex.SelectedIndex = -1
            txtHokensyaNo.Text = ""
            txtHihoKigou.Text = ""
            txtHihoNo.Text = ""
            txtNengo.Text = ""
            txtYear.Text = ""
            cmbMonth.Text = ""
            cmbMonth.SelectedIndex = -1
            cmbDay.Text = ""
            cmbDay.SelectedIndex = -1
            cmbKyufu.Text = ""
            cmbKyufu.SelectedIndex = -1
            cmbNyugai.Text = ""
            cmbNyugai.SelectedIndex = -1
            cmbHiho.Text = ""
            cmbHiho.SelectedIndex = -1
            cmbHonnin.Text = ""
            cmbHonnin.SelectedIndex = -1
            cmbCyoki.Text = ""
            cmbCyoki.SelectedIndex = -1
            cmbSinryoka.Text = ""
            cmbSinryoka.SelectedIndex = -1
            txtNissu.Text = ""
            txtTensu.Text = ""
            txtIchibufutan.Text = ""
            txtKouhi1HoubetuNo.Text = ""
            txtKouhi1Nissu.Text = ""
            txtKouhi1Tensu.Text = ""
            txtKouhi1Futan.Text = ""
            txtKouhi2HoubetuNo.Text = ""
            txtKouhi2Nissu.Text = ""
            txtKouhi2Tensu.Text = ""
            txtKouhi2Futan.Text = ""
            txtSyokuKai.Text = ""
            txtSyokuRyoyo.Text = ""
            txtSyokuFutan.Text = ""
            txtKouSyoku1Kai.Text = ""
            txtKouSyoku1Ryoyo.Text = ""
            txtKouSyoku1Futan.Text = ""
            txtKouSyoku2Kai.Text = ""
            txtKouSyoku2Ryoyo.Text = ""
            txtKouSyoku2Futan.Text = ""
            ' Focus returns to txtSinryogetu, ready for the next entry.
            txtSinryogetu.Select()

        Catch ex As Exception
            MessageBox.Show(ex.Message, strProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

    Private Sub txtToriatukai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtToriatukai.KeyPress
        ' Accepts only the characters 0 to 9 and Backspace; setting Handled discards every other
        ' typed character.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSinryogetu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSinryogetu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtJyukyusyaNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJyukyusyaNo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Together with the txtYear filter this keeps the birth value built in the save handler made
    ''' of digits only.
    ''' </summary>
    Private Sub txtNengo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNengo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On a combo only typed characters are filtered; picking an item from the list is not
    ''' affected.
    ''' </summary>
    Private Sub cmbMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDay.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtHokensyaNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHokensyaNo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtHihoNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHihoNo.KeyPress
        ' Same digit rule plus the hyphen, the only box here that admits a character other than a
        ' digit.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> "-" Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKyufu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKyufu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNyugai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNyugai.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbHiho_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbHiho.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbHonnin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbHonnin.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbCyoki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbCyoki.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbSinryoka_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbSinryoka.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' From here on every box uses the same digit rule, so no minus sign, decimal point or
    ''' separator can be typed into them.
    ''' </summary>
    Private Sub txtNissu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNissu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTensu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTensu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtIchibufutan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIchibufutan.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The save handler copies this box without padding, so leading zeros are kept exactly as
    ''' typed.
    ''' </summary>
    Private Sub txtKouhi1HoubetuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi1HoubetuNo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouhi1Nissu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi1Nissu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouhi1Tensu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi1Tensu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouhi1Futan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi1Futan.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The second group repeats the first group's rule field for field.
    ''' </summary>
    Private Sub txtKouhi2HoubetuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi2HoubetuNo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouhi2Nissu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi2Nissu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouhi2Tensu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi2Tensu.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouhi2Futan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouhi2Futan.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' These boxes are copied into the record as raw text, so an empty box is stored as an empty
    ''' field.
    ''' </summary>
    Private Sub txtSyokuKai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSyokuKai.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSyokuRyoyo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSyokuRyoyo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtSyokuFutan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSyokuFutan.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouSyoku1Kai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouSyoku1Kai.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouSyoku1Ryoyo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouSyoku1Ryoyo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouSyoku1Futan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouSyoku1Futan.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouSyoku2Kai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouSyoku2Kai.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtKouSyoku2Ryoyo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouSyoku2Ryoyo.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each box gets the filter only through its own Handles clause, so a new numeric box needs a
    ''' matching handler like these.
    ''' </summary>
    Private Sub txtKouSyoku2Futan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKouSyoku2Futan.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
End Class
