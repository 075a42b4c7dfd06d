' Runs a claim-entry screen in three parts. Key filters keep the input boxes numeric. A
' recipient-number lookup fills the recipient fields from a master CSV. The register button
' gathers every field into the shared array arySinseisyo, runs the item checks and then the
' cross-field check, and appends one row to a CSV in a folder named by strToriGYM. Column
' positions in arySinseisyo come from the idx constants, and the lookup reads master rows with the
' same constants. Error text passes from the form-level lists aryJksErrMsg, arySssErrMsg and
' aryKanErrMsg into lstErrMsg, and closing the form brings the main menu back.
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO


Partial Public Class frmSinseisyoEntry
    Inherits System.Windows.Forms.Form

#Region " 登録ボタン "

    '----------------------------------------------------------------------
    ' 機能      : 登録ボタンクリックイベント
    '----------------------------------------------------------------------
    Private Sub btnEntry_Click(sender As Object, e As EventArgs) Handles btnEntry.Click

        ' Registering runs in stages and stops at the first stage that fails or reports errors:
        ' build arySinseisyo from the controls, run both item checks, show their messages,
        ' otherwise run the cross-field check, then ask, write the row and clear the screen.
        Dim i As Integer

        ' エラーリストをクリア
        lstErrMsg.Items.Clear()
        ' All three message lists are emptied along with the list box, so messages from an earlier
        ' click never mix with this run's results.
        aryJksErrMsg.Clear()
        arySssErrMsg.Clear()
        aryKanErrMsg.Clear()

        ' テキストボックスの値をADDINしてStringに変換
        Call sexChangeS(cmbSex.Text)                                        ' 変換されたものが　strSex　に入る

        ' 被保険者生年月日
        strBirth = txtNengo.Text & txtYear.Text.PadLeft(2, "0"c) & _
                    cmbMonth.Text.PadLeft(2, "0"c) & cmbDay.Text.PadLeft(2, "0"c)

        ' コード順に針型テーブル作成
        arySinseisyo(idxJyukyusyaNo) = txtJyukyusyaNo.Text                 ' 受給者番号
        ' StrConv with Katakana turns hiragana into katakana and leaves kanji as they are, and the
        ' next call narrows the result to half-width. For example, やまだ becomes ヤマダ and is stored
        ' as ﾔﾏﾀﾞ.
        arySinseisyo(idxNameKana) = StrConv(txtNameKana.Text, _
                                        VbStrConv.Katakana, 0)              ' 漢字　⇒　カナ
        arySinseisyo(idxNameKana) = StrConv(arySinseisyo(idxNameKana), _
                                        VbStrConv.Narrow, 0)                ' 全角　⇒　半角
        arySinseisyo(idxNameKanji) = txtNameKanji.Text                    ' 氏名漢字
        arySinseisyo(idxSex) = strSex                                     ' 性別
        ' strBirth is the era box followed by year, month and day, each left-padded to two digits;
        ' the era box itself is not padded. For example, 4, 5, 3 and 7 give 4050307.
        arySinseisyo(idxBirth) = strBirth                                 ' 生年月日
        ' PadLeft only adds zeros and never cuts, so 1234 becomes 00001234 and a value of eight or
        ' more characters stays whole. Narrow then turns full-width digits half-width, so １２３４
        ' becomes 0000１２３４ and is stored as 00001234.
        arySinseisyo(idxHokensyaNo) = _
                StrConv(txtHokensyaNo.Text.PadLeft(8, "0"c),
                                        VbStrConv.Narrow, 0)                     ' 保険者番号
        ' Unlike the other fields, the symbol is widened to full-width, so A1 is stored as Ａ１.
        arySinseisyo(idxHihoKigou) = _
                StrConv(txtHihoKigou.Text, VbStrConv.Wide, 0)                   ' 記号
        ' The number may contain hyphens, which txtHihoNo_KeyPress allows; Narrow only changes
        ' character width, so the hyphens are kept.
        arySinseisyo(idxHihoNo) = _
                StrConv(txtHihoNo.Text,
                            VbStrConv.Narrow, 0)                           ' 番号
        ' From here most values go in exactly as typed or selected, with no trimming or width
        ' change, so a blank box becomes an empty column.
        arySinseisyo(idxToriatukai) = _
                txtToriatukai.Text                                 ' 取扱年月 
        arySinseisyo(idxSinryogetu) = _
                txtSinryogetu.Text                                  ' 診療年月
        arySinseisyo(idxIryoCode) = _
                txtIryoCode.Text                                    ' 医療機関コード
        ' Department here and benefit ratio below are padded to two characters, so 9 is stored as
        ' 09.
        arySinseisyo(idxSinryoka) = _
                cmbSinryoka.Text.PadLeft(2, "0"c)                                     ' 診療科
        arySinseisyo(idxNyugai) = _
                cmbNyugai.Text                                    ' 入外区分
        arySinseisyo(idxHiho) = _
                cmbHiho.Text                                      ' 被保区分 
        arySinseisyo(idxHonnin) = _
                cmbHonnin.Text                                    ' 本人家族区分
        arySinseisyo(idxCyoki) = _
                cmbCyoki.Text                                     ' 長期区分
        arySinseisyo(idxKyufu) = _
                cmbKyufu.Text.PadLeft(2, "0"c)                    ' 給付割合
        arySinseisyo(idxNissu) = _
                txtNissu.Text                                       ' 日数
        arySinseisyo(idxTensu) = _
                txtTensu.Text                                       ' 点数
        arySinseisyo(idxIchibufutan) = _
                txtIchibufutan.Text                                           ' 一部負担金

        arySinseisyo(idxKouhi1HoubetuNo) = _
                txtKouhi1HoubetuNo.Text                       ' 第1公費　法別番号
        arySinseisyo(idxKouhi1Nissu) = _
                txtKouhi1Nissu.Text                              ' 第１公費　日数
        arySinseisyo(idxKouhi1Tensu) = _
                txtKouhi1Tensu.Text                              ' 第1公費　点数
        arySinseisyo(idxKouhi1Futan) = _
                txtKouhi1Futan.Text                             ' 第1公費　負担額

        arySinseisyo(idxKouhi2HoubetuNo) = _
                txtKouhi2HoubetuNo.Text                       ' 第2公費　法別番号
        arySinseisyo(idxKouhi2Nissu) = _
                txtKouhi2Nissu.Text                              ' 第2公費　日数
        arySinseisyo(idxKouhi2Tensu) = _
                txtKouhi2Tensu.Text                              ' 第2公費　点数
        arySinseisyo(idxKouhi2Futan) = _
                txtKouhi2Futan.Text                             ' 第2公費　負担額

        arySinseisyo(idxSyokuKai) = _
                txtSyokuKai.Text                                   ' 食事　回数
        arySinseisyo(idxSyokuRyoyo) = _
                txtSyokuRyoyo.Text                             ' 食事　療養費
        arySinseisyo(idxSyokuFutan) = _
                txtSyokuFutan.Text                             ' 食事　負担額
        arySinseisyo(idxKouSyoku1Kai) = _
                txtKouSyoku1Kai.Text                           ' 第1公費　食事　回数
        arySinseisyo(idxKouSyoku1Ryoyo) = _
                txtKouSyoku1Ryoyo.Text                     ' 第1公費　食事　療養費
        arySinseisyo(idxKouSyoku1Futan) = _
                txtKouSyoku1Futan.Text                     ' 第1公費　食事　負担額

        arySinseisyo(idxKouSyoku2Kai) = _
                txtKouSyoku2Kai.Text                           ' 第2公費　食事　回数
        arySinseisyo(idxKouSyoku2Ryoyo) = _
                txtKouSyoku2Ryoyo.Text                     ' 第2公費　食事　療養費
        arySinseisyo(idxKouSyoku2Futan) = _
                txtKouSyoku2Futan.Text                     ' 第2公費　食事　負担額

        ' A False result from either item check ends the click at once, before anything reaches
        ' lstErrMsg.
        If Jyukyusya_Komoku_Check(arySinseisyo) Then
            ' 正常
        Else
            Exit Sub
        End If

        ' Both item checks run before any message is shown, so messages from both lists appear
        ' together in one pass.
        If Sinseisyo_Komoku_Check(arySinseisyo) = True Then
        Else
            Exit Sub
        End If

        ' The cross-field check runs only when both item lists are empty, so its messages never
        ' appear alongside item errors.
        If aryJksErrMsg.Count <> 0 Or arySssErrMsg.Count <> 0 Then
            For i = 0 To aryJksErrMsg.Count - 1                             ' エラーリストに表示
                lstErrMsg.Items.Add(aryJksErrMsg(i))
            Next

            For i = 0 To arySssErrMsg.Count - 1                             ' エラーリストに表示
                lstErrMsg.Items.Add(arySssErrMsg(i))
            Next

        Else
            ' 関連エラーチェック

            If Sinseisyo_Kanren_Check(arySinseisyo) Then
            Else
                Exit Sub
            End If

            ' The save path starts only when all three lists are empty; any message here leaves
            ' the input on screen for correction.
            If aryKanErrMsg.Count <> 0 Then
                For i = 0 To aryKanErrMsg.Count - 1                             ' エラーリストに表示
                    lstErrMsg.Items.Add(aryKanErrMsg(i))
                Next
            Else

                ' 確認メッセージの表示
                Dim result As DialogResult = MessageBox.Show("入力された" & _
                           "申請書情報を登録します。", _
                           "登録確認", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Information)

                ' 「いいえ」が選択されたとき
                If result = DialogResult.No Then

                    ' Choosing No leaves every field and the data file untouched.
                    Exit Sub

                Else
                    ' The wait cursor is set before the write and reset on every exit below,
                    ' including both failure paths, because nothing else restores it.
                    Me.Cursor = Cursors.WaitCursor

                    ' 申請書情報登録ファイル作成
                    If Sinseisyo_Entry(arySinseisyo) = False Then
                        ' A failed write keeps the input so the user can try again;
                        ' Sinseisyo_Entry has already shown the error.
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    ' 入力情報クリア
                    If txtClear() = False Then
                        ' When clearing fails the row is already saved, but the completion message
                        ' is skipped.
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    Me.Cursor = Cursors.Default

                    ' 完了メッセージ
                    MessageBox.Show("登録しました。",
                                    "完了確認",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)

                End If
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        ' Closing raises FormClosing, which brings the main menu back.
        Me.Close()

    End Sub

    Private Sub frmSinseisyoEntry_FormClosing(sender As Object, e As FormClosingEventArgs) _
    Handles Me.FormClosing

        ' This runs on every close of this form, whether from btnClose, the title bar or
        ' elsewhere, so the main menu always reappears.
        frmMainMenu.Show()

    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab for text and combo boxes, with Shift+Enter moving backward. A
    ''' form-level KeyDown only sees these keys when the form's KeyPreview is on.
    ''' </summary>
    Private Sub frmSinseisyoEntry_KeyDown(sender As Object, e As KeyEventArgs) _
    Handles Me.KeyDown

        Dim blnKeepEnter As Boolean
        Dim blnForward As Boolean

        If e.KeyCode = Keys.Enter Then

            ' For any other active control, such as a button, Enter is left alone.
            blnKeepEnter = True

            If TypeOf Me.ActiveControl Is TextBox Or
                TypeOf Me.ActiveControl Is ComboBox Then
                blnKeepEnter = False
            End If

            If blnKeepEnter = False Then
                ' Focus moves forward unless the modifiers are exactly Shift, so Ctrl+Shift+Enter
                ' still moves forward.
                blnForward = Not e.Modifiers = Keys.Shift
                ' Only controls with TabStop are chosen, including those inside containers, and
                ' the order wraps from the last control to the first.
                Me.SelectNextControl(ActiveControl, blnForward, True, True, True)
            End If

        End If

    End Sub


    '-------------------------------------------------------------------------------
    '   機能：申請書CSVファイル作成
    '   引数：aryData   :登録データ配列
    '   戻値：True:正常終了、False;異常終了
    '   機能説明：申請書登録情報を加工し出力します。
    '-------------------------------------------------------------------------------
    Public Function Sinseisyo_Entry(aryData) As Boolean
        ' Used as the caption of the error box, so a failure shows which routine raised it.
        Dim strPrgName As String = "(Sinseisyo_Entry)"

        ' Any I/O failure, whether creating folders, writing the header file or appending, is
        ' shown in a message box and returned as False instead of an exception.
        Try
            ' データ格納パス作成
            If Not System.IO.Directory.Exists _
                (CST_DATA_DIR) Then
                ' The data root and then the strToriGYM subfolder are created on demand. The paths
                ' are joined by plain concatenation, so CST_DATA_DIR has to end with a backslash.
                System.IO.Directory.CreateDirectory _
                    (CST_DATA_DIR)
            End If

            If Not System.IO.Directory.Exists _
                (CST_DATA_DIR & strToriGYM & "\") Then
                System.IO.Directory.CreateDirectory _
                    (CST_DATA_DIR & strToriGYM & "\")
            End If

            ' CSVファイルが無かった場合、項目のみのCSVを作成する

            If Not System.IO.File.Exists _
                (CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST) Then
                ' A new file starts with a header row written in overwrite mode. Later calls find
                ' the file and go straight to the append, so each folder's file gets the header
                ' once.
                Dim objStreamWriter As New System.IO.StreamWriter _
                  (CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, False, System.Text.Encoding.Default)
                ' The 37 header names follow the order in which btnEntry_Click fills arySinseisyo.
                ' Data columns are placed by the idx constants, so both must keep that order.
                objStreamWriter.WriteLine( _
                 "受給資格者番号," & _
                 "受給者氏名（カナ）," & _
                 "受給者氏名（漢字）," & _
                 "性別," & _
                 "生年月日," & _
                 "保険者番号," & _
                 "保険者証記号," & _
                 "保険者証番号," & _
                 "取扱年月," & _
                 "診療年月," & _
                 "医療機関コード," & _
                 "診療科," & _
                 "入外区分," & _
                 "被保区分," & _
                 "本人・家族区分," & _
                 "長期区分," & _
                 "給付割合," & _
                 "日数," & _
                 "点数," & _
                 "一部負担金," & _
                 "第一公費－法別番号," & _
                 "第一公費－日数," & _
                 "第一公費－点数," & _
                 "第一公費－負担額," & _
                 "第二公費－法別番号," & _
                 "第二公費－日数," & _
                 "第二公費－点数," & _
                 "第二公費－負担額," & _
                 "食事－回数," & _
                 "食事－療養費," & _
                 "食事－負担額," & _
                 "第一公費食事－回数," & _
                 "第一公費食事－療養費," & _
                 "第一公費食事－負担額," & _
                 "第二公費食事－回数," & _
                 "第二公費食事－療養費," & _
                 "第二公費食事－負担額")
                objStreamWriter.Close()
                objStreamWriter.Dispose()
            End If

            ' The file is opened in append mode with the same encoding as the header, and one line
            ' is written: every element of aryData joined with commas, as they stand, with no
            ' quoting.
            Dim fs As New System.IO.StreamWriter _
            (CST_DATA_DIR & strToriGYM & "\" & strSinseisyoMST, True, System.Text.Encoding.Default)
            '書き込んだあと閉じる（重要）
            fs.WriteLine(Join(aryData, ","))
            fs.Close()
            fs.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                            strPrgName, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            ' The caller treats False as a reason to stop without clearing the form.
            Return False
        End Try

        Return True

    End Function


    '-------------------------------------------------------------------------------
    '   機能：入力項目クリア
    '   引数：なし
    '   戻値：True:正常終了、False;異常終了
    '   機能説明：テキストボックスをクリアする
    '-------------------------------------------------------------------------------
    Public Function txtClear() As Boolean
        ' Resets the screen for the next claim: the message lists and list box first, then every
        ' entry control, then focus on txtSinryogetu.
        Dim strPrgName As String = "(txtClear)"

        Try
            ' エラーリストをクリア
            lstErrMsg.Items.Clear()
            aryJksErrMsg.Clear()
            arySssErrMsg.Clear()
            aryKanErrMsg.Clear()

            txtSinryogetu.Text = ""
            txtJyukyusyaNo.Text = ""
            txtNameKana.Text = ""
            txtNameKanji.Text = ""
            cmbSex.Text = ""
            ' Each combo gets both an empty Text and SelectedIndex -1, so no list item stays
            ' selected.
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

            ' Select puts the caret in txtSinryogetu so typing can restart without a click.
            txtSinryogetu.Select()

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                            strPrgName, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            Return False
        End Try

        Return True

    End Function

#End Region

#Region " KeyDown "

    Private Sub txtJyukyusyaNo_KeyDown(sender As Object, e As KeyEventArgs) _
    Handles txtJyukyusyaNo.KeyDown

        Const PROGRAM_NAME = "(txtJyukyusyaNo_KeyDown)"
        Dim Reader As TextFieldParser = Nothing

        Try
            ' When the master file is missing, the handler returns before the key is even checked,
            ' so no lookup happens and the fields keep what was typed.
            If Not System.IO.File.Exists _
                       (CST_MST_DIR & strJyukyusyaMST) Then
                Exit Sub
            End If

            ' Enter or Tab starts the lookup; any other key does nothing here.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then      ' Enterキーが押された？

                Dim flgHit As Boolean = False                                      ' 比較flag

                ' The typed number is saved before the scan so it can be put back when no row
                ' matches.
                Dim wk As String = txtJyukyusyaNo.Text                          ' 戻し用保存


                ' Rows are read with TextFieldParser in delimited mode, so quoted fields that
                ' contain commas split correctly. Each row replaces the shared aryJyukyusya, so
                ' after a miss that array holds the last row read.
                Reader = New TextFieldParser _
                     (CST_MST_DIR & strJyukyusyaMST, System.Text.Encoding.Default) ' CSVファイル読込
                Reader.TextFieldType = FieldType.Delimited                              ' 区切り文字形式にする
                Reader.SetDelimiters(",")                                               ' 区切り文字は ","
                'CSV EOFまでループ
                Do Until Reader.EndOfData

                    'フィールドを読む
                    aryJyukyusya = Reader.ReadFields()

                    '１行目にあるフィールド値を確認する
                    If txtJyukyusyaNo.Text = aryJyukyusya(idxJyukyusyaNo) Then     ' 受給資格者番号と一致したか

                        ' Master rows are read with the same idx constants as arySinseisyo, so the
                        ' master's columns for these fields must sit at the same positions.
                        ' BirthPart's aryBirth then fills the four date controls below.
                        Call BirthPart(aryJyukyusya(idxBirth))                 ' 古い形式の生年月日を変換

                        ' sexChangeN runs only for a non-empty sex field and its result is read
                        ' from strSex; an empty field leaves the combo blank.
                        If aryJyukyusya(idxSex) <> "" Then
                            Call sexChangeN(aryJyukyusya(idxSex))            ' 性別を変換
                        Else
                            strSex = ""
                        End If
                        txtJyukyusyaNo.Text = aryJyukyusya(idxJyukyusyaNo)                    ' 受給者番号
                        txtNameKana.Text = aryJyukyusya(idxNameKana)                    ' 氏名
                        txtNameKanji.Text = aryJyukyusya(idxNameKanji)                    ' 氏名
                        cmbSex.Text = strSex                            ' 性別
                        txtNengo.Text = aryBirth(idxNengo)                     ' 生年月日
                        txtYear.Text = aryBirth(idxYear)                      ' 生年月日
                        cmbMonth.Text = aryBirth(idxMonth)
                        cmbDay.Text = aryBirth(idxDay)                 ' 生年月日
                        txtHokensyaNo.Text = aryJyukyusya(idxHokensyaNo)                 ' 保険者番号
                        txtHihoKigou.Text = aryJyukyusya(idxHihoKigou)                     ' 記号
                        txtHihoNo.Text = aryJyukyusya(idxHihoNo)                        ' 番号


                        ' The first matching row wins: Exit Do stops the scan, so later rows with
                        ' the same number are ignored.
                        flgHit = True                                      ' 比較flag 一致

                        Exit Do
                    End If
                Loop

                ' The parser is closed on both a hit and a miss before focus moves.
                Reader.Close()                                  ' 閉じる
                Reader.Dispose()

                ' データがあるか？
                If flgHit = True Then
                    ' On a hit, focus jumps past the filled recipient fields to cmbKyufu.
                    cmbKyufu.Select()
                Else
                    ' On a miss, the typed number is kept and the fields an earlier lookup may
                    ' have filled are blanked, so a new recipient can be entered by hand starting
                    ' at txtNameKana.
                    txtJyukyusyaNo.Text = wk                      ' 保存していた値を戻す
                    txtNameKana.Focus()
                    txtNameKana.Text = ""
                    txtNameKanji.Text = ""          '　　項目のクリア
                    cmbSex.Text = ""
                    txtNengo.Text = ""
                    txtYear.Text = ""
                    cmbMonth.Text = ""
                    cmbDay.Text = ""
                    txtHokensyaNo.Text = ""
                    txtHihoKigou.Text = ""
                    txtHihoNo.Text = ""

                End If

            End If

        Catch ex As Exception
            ' A failure lands here, for example a row with fewer fields than an idx constant
            ' needs. The parser is closed and the message shown, and controls already filled from
            ' the matched row keep their values.
            If Reader IsNot Nothing Then Reader.Close()             ' 閉じる
            MessageBox.Show(ex.Message,
                        PROGRAM_NAME,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Runs the same lookup as txtJyukyusyaNo_KeyDown when the box is validated on losing focus, so
    ''' leaving it by mouse also fills the recipient fields. After an Enter lookup moves focus, this
    ''' scans the file again with the same number.
    ''' </summary>
    Private Sub txtJyukyusyaNo_Validate(sender As Object, e As EventArgs) _
    Handles txtJyukyusyaNo.Validated

        Const PROGRAM_NAME = "(txtJyukyusyaNo_Validate)"
        Dim Reader As TextFieldParser = Nothing

        Try
            ' A missing master file skips the lookup here without any message.
            If Not System.IO.File.Exists _
                      (CST_MST_DIR & strJyukyusyaMST) Then
            Else

                Dim flgHit As Boolean = False                                      ' 比較flag

                Dim wk As String = txtJyukyusyaNo.Text                          ' 戻し用保存


                ' Parsing and field mapping match the KeyDown handler, so keep the two in step
                ' when the master layout changes.
                Reader = New TextFieldParser _
                     (CST_MST_DIR & strJyukyusyaMST, System.Text.Encoding.Default) ' CSVファイル読込
                Reader.TextFieldType = FieldType.Delimited                              ' 区切り文字形式にする
                Reader.SetDelimiters(",")                                               ' 区切り文字は ","
                'CSV EOFまでループ
                Do Until Reader.EndOfData

                    'フィールドを読む
                    aryJyukyusya = Reader.ReadFields()

                    '１行目にあるフィールド値を確認する
                    If txtJyukyusyaNo.Text = aryJyukyusya(idxJyukyusyaNo) Then     ' 受給資格者番号と一致したか

                        Call BirthPart(aryJyukyusya(idxBirth))                 ' 古い形式の生年月日を変換

                        If aryJyukyusya(idxSex) <> "" Then
                            Call sexChangeN(aryJyukyusya(idxSex))            ' 性別を変換
                        Else
                            strSex = ""
                        End If
                        txtJyukyusyaNo.Text = aryJyukyusya(idxJyukyusyaNo)                    ' 受給者番号
                        txtNameKana.Text = aryJyukyusya(idxNameKana)                    ' 氏名
                        txtNameKanji.Text = aryJyukyusya(idxNameKanji)                    ' 氏名
                        cmbSex.Text = strSex                            ' 性別
                        txtNengo.Text = aryBirth(idxNengo)                     ' 生年月日(年号) 
                        txtYear.Text = aryBirth(idxYear)                      ' 生年月日(年)
                        cmbMonth.Text = aryBirth(idxMonth)                     ' 生年月日(月)
                        cmbDay.Text = aryBirth(idxDay)                      ' 生年月日(日)
                        txtHokensyaNo.Text = aryJyukyusya(idxHokensyaNo)                 ' 保険者番号
                        txtHihoKigou.Text = aryJyukyusya(idxHihoKigou)                     ' 記号
                        txtHihoNo.Text = aryJyukyusya(idxHihoNo)
                        flgHit = True                                      ' 比較flag 一致

                        Exit Do
                    End If
                Loop

                Reader.Close()                                  ' 閉じる
                Reader.Dispose()

                ' データがあるか？
                If flgHit = True Then
                    cmbKyufu.Select()
                Else
                    ' Miss handling matches KeyDown: the typed number is kept, the recipient
                    ' fields are blanked and focus goes to txtNameKana.
                    txtJyukyusyaNo.Text = wk                      ' 保存していた値を戻す
                    txtNameKana.Focus()
                    txtNameKana.Text = ""
                    txtNameKanji.Text = ""          '　　項目のクリア
                    cmbSex.Text = ""
                    txtNengo.Text = ""
                    txtYear.Text = ""
                    cmbMonth.Text = ""
                    cmbDay.Text = ""
                    txtHokensyaNo.Text = ""
                    txtHihoKigou.Text = ""
                    txtHihoNo.Text = ""

                End If

            End If

        Catch ex As Exception
            If Reader IsNot Nothing Then Reader.Close()             ' 閉じる
            MessageBox.Show(ex.Message,
                        PROGRAM_NAME,
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try


    End Sub

#End Region

#Region "KeyPress"

    ''' <summary>
    ''' Each handler in this region lets only 0 to 9 and Backspace through; setting Handled drops
    ''' any other character before it reaches the box. The comparison is by character code, so
    ''' full-width digits such as ５ are rejected, and text set by code, such as the lookup, is not
    ''' filtered.
    ''' </summary>
    Private Sub txtToriatukai_KeyPress( _
        sender As Object, e As KeyPressEventArgs) _
        Handles txtToriatukai.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtSinryogetu_KeyPress( _
        sender As Object, e As KeyPressEventArgs) _
        Handles txtSinryogetu.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the recipient number numeric. The lookup compares it as plain text, so 0123 and 123
    ''' match different rows.
    ''' </summary>
    Private Sub txtJyukyusyaNo_KeyPress(
        sender As Object, e As KeyPressEventArgs) _
        Handles txtJyukyusyaNo.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' txtNengo takes digits only, so the era part of strBirth is whatever digits were typed.
    ''' </summary>
    Private Sub txtNengo_KeyPress(
        sender As Object, e As KeyPressEventArgs) _
        Handles txtNengo.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtYear_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtYear.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' On combo boxes the filter limits typing only; picking an item from the list is not affected.
    ''' </summary>
    Private Sub cmbMonth_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbMonth.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbDay_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbDay.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' The insurer number takes digits only; btnEntry_Click later pads it to eight characters with
    ''' leading zeros.
    ''' </summary>
    Private Sub txtHokensyaNo_KeyPress(
                                       sender As Object, e As KeyPressEventArgs) _
         Handles txtHokensyaNo.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' This is the only handler that also allows a hyphen, so txtHihoNo can hold values such as
    ''' 12-34.
    ''' </summary>
    Private Sub txtHihoNo_KeyPress(
                                    sender As Object, e As KeyPressEventArgs) _
         Handles txtHihoNo.KeyPress

        '0～9と、バックスペース、ハイフン以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack And e.KeyChar <> "-" Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Digits typed here feed the two-character padding in btnEntry_Click, so 7 is stored as 07.
    ''' </summary>
    Private Sub cmbKyufu_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbKyufu.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbNyugai_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbNyugai.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbHiho_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbHiho.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbHonnin_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbHonnin.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbCyoki_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbCyoki.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbSinryoka_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles cmbSinryoka.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' txtNissu, txtTensu and txtIchibufutan accept no minus sign or decimal point, so negative or
    ''' fractional values can't be typed.
    ''' </summary>
    Private Sub txtNissu_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtNissu.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtTensu_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtTensu.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtIchibufutan_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtIchibufutan.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

#End Region

#Region "公費"

    ''' <summary>
    ''' The first public-expense boxes each have their own copy of the same digits-and-Backspace
    ''' rule.
    ''' </summary>
    Private Sub txtKouhi1HoubetuNo_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtKouhi1HoubetuNo.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKouhi1Nissu_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtKouhi1Nissu.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKouhi1Tensu_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtKouhi1Tensu.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtKouhi1Futan_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtKouhi1Futan.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' One handler serves thirteen boxes with the same digits-and-Backspace rule; adding a box's
    ''' KeyPress to this Handles list gives it the filter.
    ''' </summary>
    Private Sub txtKouhi2AndSyoku_KeyPress(
                           sender As Object, e As KeyPressEventArgs) _
         Handles txtKouhi2HoubetuNo.KeyPress, txtKouhi2Nissu.KeyPress, txtKouhi2Tensu.KeyPress,
                 txtKouhi2Futan.KeyPress, txtSyokuKai.KeyPress, txtSyokuRyoyo.KeyPress,
                 txtSyokuFutan.KeyPress, txtKouSyoku1Kai.KeyPress, txtKouSyoku1Ryoyo.KeyPress,
                 txtKouSyoku1Futan.KeyPress, txtKouSyoku2Kai.KeyPress, txtKouSyoku2Ryoyo.KeyPress,
                 txtKouSyoku2Futan.KeyPress

        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

#End Region

End Class
