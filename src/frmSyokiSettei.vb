Option Explicit On

Imports System.IO
Imports System.Text

''' <summary>
''' Collects the login user and medical-facility details, validates them, writes them to the user
''' master CSV on first run, and then hands over to frmToriatukaiYM.
''' </summary>
Public Class frmSyokiSettei

    ''' <summary>
    ''' KeyPreview lets the form's KeyDown handler see keys before the focused control does, which
    ''' the Enter-to-next-field handling needs.
    ''' </summary>
    Private Sub frmSyokiSettei_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--キープレビュー（ショートカットキー設定）
        Me.KeyPreview = True
        '--パスワードの代替文字の設定
        txtPass1.PasswordChar = "*"
        txtPass2.PasswordChar = "*"
    End Sub

    Private Sub btnEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntry.Click
        Const ProcName As String = "(btnEntry)"
        Try
            ' Validation runs before aryUser is touched, so a rejected entry leaves the array as
            ' it was.
            If User_Komoku_Check() = False Then Exit Sub
            '入力されたユーザー情報を配列へセットする。
            aryUser(idxUUser) = txtUser.Text                                               'ユーザーID
            aryUser(idxUPass) = txtPass1.Text                                              'パスワード
            aryUser(idxUIryoCode) = txtIryoCode.Text                                           '医療機関コード
            aryUser(idxUIryoName) = txtIryoName.Text                                           '医療機関名
            ' Only the address is converted from full-width to half-width characters; the other
            ' fields are stored exactly as typed.
            aryUser(idxUIryoAddress) = StrConv(txtIryoAddress.Text, VbStrConv.Narrow)             '医療機関住所

            '--入力された情報で登録してもいいかの確認処理（上記情報で再ログオンとなるため）
            If MessageBox.Show("入力された情報で登録します。", "登録確認", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The folder is created first because StreamWriter cannot create a file in a directory
            ' that does not exist.
            If Not Directory.Exists(CST_MST_DIR) Then
                Directory.CreateDirectory(CST_MST_DIR)
            End If
            '--ユーザーマスターが存在しないなら新規作成して先頭行にヘッダーをつけ２行目にユーザー情報を書き込む
            If Not File.Exists(CST_MST_DIR & strUserMST) Then
                ' The False argument means overwrite rather than append, and Encoding.Default
                ' writes in the system's ANSI code page.
                Dim myWriter As StreamWriter = New StreamWriter(CST_MST_DIR & strUserMST, False, System.Text.Encoding.Default)
                myWriter.WriteLine("ユーザーID,パスワード,医療機関コード,医療機関名,医療機関住所")
                ' The user values follow the header as the second line, in the same column order
                ' as the header.
                myWriter.WriteLine(CsvJoin(aryUser))
                myWriter.Close()
                myWriter.Dispose()
            End If

            ' When the master file already exists, nothing is written and the form still moves on
            ' to the next screen.
            frmToriatukaiYM.Show()
            Me.Close()
        Catch ex As Exception
            ' Any failure in the steps above shows its message with ProcName as the caption and
            ' leaves this form open.
            MessageBox.Show(ex.Message, ProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '--初期設定を終了します。よろしいですか？
        If MessageBox.Show("初期設定を終了します。よろしいですか？", "終了確認", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Application.Exit ends the whole application, not just this form.
            Application.Exit()
        End If

    End Sub

    Private Sub frmSyokiSettei_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '--Enterキーを[Tab]キーに変換する
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus only when a TextBox is active, so Enter on a button keeps its
            ' normal action.
            Dim blnKeepEnter As Boolean = True
            If TypeOf Me.ActiveControl Is TextBox Then
                blnKeepEnter = False
            End If
            If blnKeepEnter = False Then
                ' Only Shift alone moves backward; Ctrl+Shift+Enter, for example, still moves
                ' forward.
                Dim blnForward As Boolean = (e.Modifiers <> Keys.Shift)
                ' The arguments restrict the move to tab stops, include nested controls and wrap
                ' from the last control back to the first.
                Me.SelectNextControl(Me.ActiveControl, blnForward, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in stages and stop at the first failing stage: empty fields, then password match,
    ''' then code format. Returns True only if all stages pass.
    ''' </summary>
    Private Function User_Komoku_Check() As Boolean
        Const ProcName As String = "(User_Komoku_Check)"
        Try
            Dim booErr As Boolean = False

            ' Each field is recolored on every call, so a field that was marked red turns white
            ' once it is filled in.
            If txtUser.Text = "" Then
                txtUser.BackColor = Color.LightCoral
                booErr = True
            Else
                txtUser.BackColor = Color.White
            End If
            If txtPass1.Text = "" Then
                txtPass1.BackColor = Color.LightCoral
                booErr = True
            Else
                txtPass1.BackColor = Color.White
            End If
            If txtPass2.Text = "" Then
                txtPass2.BackColor = Color.LightCoral
                booErr = True
            Else
                txtPass2.BackColor = Color.White
            End If

            If txtIryoCode.Text = "" Then
                txtIryoCode.BackColor = Color.LightCoral
                booErr = True
            Else
                txtIryoCode.BackColor = Color.White
            End If
            If txtIryoName.Text = "" Then
                txtIryoName.BackColor = Color.LightCoral
                booErr = True
            Else
                txtIryoName.BackColor = Color.White
            End If
            If txtIryoAddress.Text = "" Then
                txtIryoAddress.BackColor = Color.LightCoral
                booErr = True
            Else
                txtIryoAddress.BackColor = Color.White
            End If

            '--入力が１項目でも漏れてたら
            If booErr = True Then
                MessageBox.Show("入力されていない項目があります。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            '--入力されたパスワードが一致するかの確認
            If txtPass1.Text <> txtPass2.Text Then
                MessageBox.Show("入力されたパスワードが一致しません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPass1.BackColor = Color.LightCoral
                txtPass2.BackColor = Color.LightCoral
                Return False
            End If

            '--医療機関コードの入力桁数が数値でかつ10桁かのチェック
            Dim iryoco As String = txtIryoCode.Text
            ' IsNumeric also accepts forms such as "-1" or "1.5", so the length and prefix checks
            ' below are still needed.
            If Not IsNumeric(iryoco) Then
                MessageBox.Show("医療機関コードは数値で入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtIryoCode.BackColor = Color.LightCoral
                txtIryoCode.Focus()
                Return False
            End If
            ' For example, "181234567" has 9 characters and is rejected here, while "1812345678"
            ' passes this check.
            If iryoco.Length <> 10 Then
                MessageBox.Show("医療機関コードは10桁で入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtIryoCode.BackColor = Color.LightCoral
                txtIryoCode.Focus()
                Return False
            End If
            '--医療機関コードの頭の福井コードが【18】であるかの確認
            If iryoco.Substring(0, 2) <> "18" Then
                MessageBox.Show("医療機関コードの頭２桁は福井の県番【18】を入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtIryoCode.BackColor = Color.LightCoral
                txtIryoCode.Focus()
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    Private Sub txtIryoCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIryoCode.KeyPress
        ' Only the digits 0–9 and Backspace are accepted; any other typed character, such as "a",
        ' is discarded by setting Handled.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub
End Class
