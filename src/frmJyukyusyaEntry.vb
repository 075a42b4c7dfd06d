#Region "用途・使用リソース等"
'-----------------------------------------------------------
' 用途  ：受給資格者登録フォーム
'           
'-----------------------------------------------------------
#End Region

#Region "使用クラス"


#End Region

''' <summary>
''' Registers a person eligible for benefits by collecting their data on this form and appending it
''' as one CSV line to the master file under CST_MST_DIR. When the entry button is clicked, the
''' inputs are normalised into the shared aryJyukyusya array. The item check then runs, the master
''' is scanned for the same recipient number, and any messages gathered in aryJksErrMsg are listed
''' in lstErrMsg. After the user confirms, Jyukyusya_Entry writes the line and txtClear resets the
''' form for the next person. KeyPress handlers limit typing to digits, and Enter moves focus
''' between fields because KeyPreview is on.
''' </summary>
Public Class frmJyukyusyaEntry

#Region "フォーム処理関連"

    '==========================================================
    '　機能：Form Load処理を行う
    '　引数：なし
    '　戻値：なし
    '==========================================================
    Private Sub frmJyukyusyaEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The form starts from a blank state, and focus is placed on the recipient number field.
        ' If clearing throws, the message is shown and KeyPreview is never switched on.
        If Not txtClear() Then
            Exit Sub
        End If

        ' This lets the form's KeyDown handler see Enter before the focused control does, which is
        ' what makes Enter move between fields.
        Me.KeyPreview = True

    End Sub

    '==========================================================
    '　機能：登録処理を行う
    '　引数：なし
    '　戻値：なし
    '==========================================================
    Private Sub btnEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntry.Click

        Dim strWork() As String

        ' Messages from an earlier attempt are removed from both the list box and the shared
        ' collection, so each click reports only its own errors.
        lstErrMsg.Items.Clear()
        aryJksErrMsg.Clear()

        '性別入力を半角に･･･※※関数要参照
        sexChangeS(cmbSex.Text)

        '生年月日(和暦)を数値化
        strBirth = txtNengo.Text & txtYear.Text.PadLeft(2, "0"c) & _
                   cmbMonth.Text.PadLeft(2, "0"c) & cmbDay.Text.PadLeft(2, "0"c)

        '値を配列に格納
        aryJyukyusya(idxJyukyusyaNo) = txtJyukyusyaNo.Text               '受給者番号 
        ' Hiragana typed in the kana field are turned into katakana first, so the next line can
        ' make them half-width.
        aryJyukyusya(idxNameKana) = StrConv(txtNameKana.Text, VbStrConv.Katakana)                  '受給者氏名（カナ）
        ' Narrow produces half-width katakana, where a voiced mark becomes a separate character,
        ' so for example the full-width ダ becomes the two characters ﾀﾞ and the stored string can
        ' be longer than the typed one.
        aryJyukyusya(idxNameKana) = StrConv(aryJyukyusya(idxNameKana), VbStrConv.Narrow)                     '受給者氏名（カナ）
        aryJyukyusya(idxNameKanji) = txtNameKanji.Text                 '受給者氏名（漢字）
        aryJyukyusya(idxSex) = strSex                            '性別
        ' Each date part except the era digit is padded to two characters; era "4", year "5",
        ' month "3" and day "9" give "4050309".
        aryJyukyusya(idxBirth) = strBirth                          '生年月日
        ' Padding happens before narrowing, so "1234" is stored as "00001234". Input longer than
        ' eight characters is kept whole, not cut.
        aryJyukyusya(idxHokensyaNo) = StrConv(txtHokensyaNo.Text.PadLeft(8, "0"c), VbStrConv.Narrow)    '保険者番号
        ' Unlike the other fields, the card symbol is stored full-width.
        aryJyukyusya(idxHihoKigou) = StrConv(txtHihoKigou.Text, VbStrConv.Wide)                        '被保険者証記号
        aryJyukyusya(idxHihoNo) = StrConv(txtHihoNo.Text, VbStrConv.Narrow)                         '被保険者証番号

        '項目チェック
        If Jyukyusya_Komoku_Check(aryJyukyusya) = False Then
            '警告メッセージが表示されるため返戻なし
            Exit Sub
        End If

        'ファイル有無チェック
        If System.IO.File.Exists(CST_MST_DIR & strJyukyusyaMST) Then

            ' The duplicate check runs only when the master already exists. For a first
            ' registration it is skipped and Jyukyusya_Entry creates the file.
            Dim objParser As Microsoft.VisualBasic.FileIO.TextFieldParser
            objParser = New Microsoft.VisualBasic.FileIO.TextFieldParser(CST_MST_DIR & _
                                        strJyukyusyaMST, System.Text.Encoding.Default)

            ' Reading uses the same default encoding and comma delimiter that Jyukyusya_Entry
            ' writes with, so a stored number compares equal to a newly entered one.
            objParser.TextFieldType = FileIO.FieldType.Delimited
            objParser.SetDelimiters(",")

            'headerを読み捨てる
            objParser.ReadLine()

            ' A line the parser cannot read, such as a stored name with an unclosed quote, ends
            ' the entry with the message and writes nothing; the master is released.
            Try
                ' The match is an exact string comparison on the recipient number column, so
                ' "0012" and "12" count as different. Scanning stops at the first match.
                Do Until objParser.EndOfData = True
                    strWork = objParser.ReadFields()    '読込

                    '受給者番号の既存データチェック
                    If strWork(idxJyukyusyaNo) = aryJyukyusya(idxJyukyusyaNo) Then
                        aryJksErrMsg.Add("【受給者番号】" & " 入力された受給者番号はすでに登録されています。")
                        Exit Do
                    End If

                Loop
            Catch ex As Exception
                objParser.Close()
                System.Windows.Forms.MessageBox.Show(ex.Message, _
                                                     "(btnEntry_Click)", _
                                                     MessageBoxButtons.OK, _
                                                     MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' The reader must be closed here, before Jyukyusya_Entry opens the same file for
            ' appending.
            objParser.Close()
            objParser.Dispose()
        End If

        'エラーがある場合の出力
        If aryJksErrMsg.Count <> 0 Then
            ' Any message, from the duplicate check or left in the collection, stops the entry
            ' before the confirmation dialog appears.
            For i As Integer = 0 To aryJksErrMsg.Count - 1
                lstErrMsg.Items.Add(aryJksErrMsg.Item(i))
            Next
            Exit Sub
        End If

        'ダイアログによる登録確認
        If MessageBox.Show("入力された受給者情報を登録します。", _
                           "登録確認", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Information) = _
                           Windows.Forms.DialogResult.No Then
            ' Answering No leaves every input as typed, so the user can correct a field and click
            ' again.
            Exit Sub
        End If

        'マウスカーソルを待機中にする
        Me.Cursor = Cursors.WaitCursor

        'エントリー
        If Jyukyusya_Entry(aryJyukyusya) = False Then
            '不具合等の場合にマウスカーソルを元に戻す
            Me.Cursor = Cursors.Default
            ' When the write fails, the error has already been shown inside Jyukyusya_Entry and
            ' the inputs stay on screen.
            Exit Sub
        End If

        ' By this point the record is already appended, so a failure to clear does not undo the
        ' registration.
        If txtClear() = False Then
            '不具合等の場合にマウスカーソルを元に戻す
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'マウスカーソルを元に戻す
        Me.Cursor = Cursors.Default

        'ダイアログで完了通知表示
        MessageBox.Show("登録しました。", _
                   "完了確認", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)

    End Sub

    '==========================================================
    '　機能：閉じるボタン押下時のフォーム閉処理を行う
    '　引数：なし
    '　戻値：なし
    '==========================================================
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Closing raises FormClosing, which brings the main menu back.
        Me.Close()

    End Sub

    '==========================================================
    '　機能：フォーム閉処理を行う
    '　引数：なし
    '　戻値：なし
    '==========================================================
    Private Sub frmJyukyusyaEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The main menu is shown on every close, whether it comes from the button or the window's
        ' close box.
        frmMainMenu.Show()

    End Sub

#End Region

#Region "関数／プロシージャ"

    Private Sub frmJyukyusyaEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim blnKeepEnter As Boolean
        Dim bIsForward As Boolean

        ' Only Enter is handled here; all other keys pass through unchanged.
        If e.KeyCode = Keys.Enter Then

            blnKeepEnter = True

            ' For buttons and other controls, Enter keeps its normal action, such as clicking the
            ' button.
            If TypeOf Me.ActiveControl Is TextBox Or TypeOf Me.ActiveControl Is ComboBox Then
                blnKeepEnter = False
            End If

            If Not blnKeepEnter Then
                ' Shift+Enter moves backward. Focus visits only tab-stop controls, including
                ' nested ones, and wraps around at the end.
                bIsForward = Not (e.Modifiers = Keys.Shift)
                Me.SelectNextControl(Me.ActiveControl, bIsForward, True, True, True)
            End If
        End If

    End Sub

    '========================================================================================
    '　機能：受給資格者マスタ(JUKYUSYA)に対象データの登録を行う
    '　引数：配列
    '　戻値：True..登録成功、False..登録失敗
    '========================================================================================
    Public Function Jyukyusya_Entry(ByVal aryData) As Boolean

        ' The function returns True only when both header creation, if needed, and the append
        ' finish without an exception. Any exception is shown in a message box with this
        ' function's name as the title.
        Dim objStreamWriter As System.IO.StreamWriter
        Dim strMsgTitle As String = "(Jyukyusya_Entry)"

        Try

            'マスタ格納フォルダ有無チェック なければ、フォルダ作成
            If Not System.IO.Directory.Exists(CST_MST_DIR) Then
                System.IO.Directory.CreateDirectory(CST_MST_DIR)
            End If

            ' The header is written only when the file is new, and its eight column names must
            ' stay in the same order as the idx constants, because the duplicate check reads
            ' columns by those indexes.
            If Not System.IO.File.Exists(CST_MST_DIR & strJyukyusyaMST) Then
                '新規作成（ヘッダー行書込み付き）
                objStreamWriter = New System.IO.StreamWriter(CST_MST_DIR & _
                                                strJyukyusyaMST, False, System.Text.Encoding.Default)
                objStreamWriter.WriteLine("受給者番号,受給者氏名（カナ）,受給者氏名（漢字）,性別,生年月日,保険者番号,保険者証記号,保険者証番号")
                objStreamWriter.Close()
                objStreamWriter.Dispose()
            End If

            '追記

            objStreamWriter = New System.IO.StreamWriter(CST_MST_DIR & _
                                              strJyukyusyaMST, True, System.Text.Encoding.Default)
            ' The array elements are joined in index order into one comma-separated line and
            ' appended after the existing rows.
            objStreamWriter.WriteLine(Join(aryData, ","))
            objStreamWriter.Close()
            objStreamWriter.Dispose()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, _
                                                 strMsgTitle, _
                                                 MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error)
            Return False
        End Try

        Return True

    End Function

    '========================================================================================
    '　機能：画面クリア
    '　引数：なし
    '　戻値：True..クリア成功、False..クリア失敗
    '========================================================================================
    Public Function txtClear() As Boolean

        ' Returns False only when resetting a control throws; callers then stop what they were
        ' doing.
        Dim strMsgTitle As String = "(txtClear)"

        Try
            lstErrMsg.Items.Clear()
            aryJksErrMsg.Clear()

            txtJyukyusyaNo.Text = ""

            txtNengo.Text = ""
            txtYear.Text = ""
            cmbMonth.Text = ""
            ' Both the text and the selection are reset so that no list item stays selected in the
            ' combo box.
            cmbMonth.SelectedIndex = -1
            cmbDay.Text = ""
            cmbDay.SelectedIndex = -1
            cmbSex.Text = ""
            cmbSex.SelectedIndex = -1

            txtNameKana.Text = ""
            txtNameKanji.Text = ""

            txtHokensyaNo.Text = ""
            txtHihoKigou.Text = ""
            txtHihoNo.Text = ""

            ' Focus returns to the recipient number, the first field of a new entry.
            txtJyukyusyaNo.Select()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, _
                                                 strMsgTitle, _
                                                 MessageBoxButtons.OK, _
                                                 MessageBoxIcon.Error)
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "テキスト入力規制"

    Private Sub txtJyukyusyaNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJyukyusyaNo.KeyPress

        ' Only the ASCII digits 0 to 9 and Backspace are accepted; any other typed key is
        ' swallowed. Pasted text does not go through this check.
        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtNengo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNengo.KeyPress

        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress

        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress

        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDay.KeyPress

        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtHokensyaNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHokensyaNo.KeyPress

        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' The card number accepts hyphens as well as digits and Backspace.
    ''' </summary>
    Private Sub txtHihoNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHihoNo.KeyPress

        If ("0"c > e.KeyChar Or e.KeyChar > "9"c) And _
            e.KeyChar <> vbBack And _
            e.KeyChar <> "-" Then
            e.Handled = True
        End If

    End Sub

#End Region

End Class
