Option Explicit On

''' <summary>
''' Checks the typed ID and password against the user master CSV. On a match it hides itself and
''' opens frmToriatukaiYM.
''' </summary>
Public Class frmLogon

    ''' <summary>
    ''' KeyPreview lets frmLogon_KeyDown see keys before the focused control does. Without it, the
    ''' Enter-to-Tab handling would not run.
    ''' </summary>
    Private Sub frmLogon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--キープレビュー（ショートカットキー設定）
        Me.KeyPreview = True
        '--パスワードの代替文字の設定
        txtPass.PasswordChar = "*"
    End Sub

    Private Sub btnLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogon.Click
        Const ProcName As String = "(btnLogon)"
        Try
            ' Both boxes are checked before returning, so every empty box is highlighted in one
            ' pass. White clears the highlight left by an earlier failed attempt.
            Dim booErr As Boolean = False

            If txtUser.Text = "" Then
                txtUser.BackColor = Color.LightCoral
                booErr = True
            Else
                txtUser.BackColor = Color.White
            End If
            If txtPass.Text = "" Then
                txtPass.BackColor = Color.LightCoral
                booErr = True
            Else
                txtPass.BackColor = Color.White
            End If

            '--入力が１項目でも漏れてたら
            If booErr = True Then
                MessageBox.Show("入力されていない項目があります。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            '--ユーザーマスターの先頭データ行（ヘッダーの次）のユーザーID・パスワードと照合する
            Dim UserParser As New FileIO.TextFieldParser(CST_MST_DIR & strUserMST, System.Text.Encoding.Default)
            UserParser.TextFieldType = FileIO.FieldType.Delimited
            UserParser.SetDelimiters(",")
            ' ReadLine skips the header, so only the first data row is ever compared. A file with
            ' no data row leaves the array Nothing, and indexing it throws into the Catch.
            UserParser.ReadLine()
            Dim aryUserData() As String = UserParser.ReadFields
            UserParser.Close()
            UserParser.Dispose()

            ' Either mismatch rejects the logon, and the same message is shown for both.
            If txtUser.Text <> aryUserData(idxUUser) Or txtPass.Text <> aryUserData(idxUPass) Then
                MessageBox.Show("ユーザーIDまたはパスワードが違います。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtPass.Focus()
                Exit Sub
            End If

            '--取扱年月画面の読込に失敗した時はログオン画面が再表示される
            Me.Hide()
            frmToriatukaiYM.Show()
        Catch ex As Exception
            ' Any failure, such as a missing master file, is reported with ProcName as the title,
            ' and the logon form stays open.
            MessageBox.Show(ex.Message, ProcName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Application.Exit()
    End Sub

    Private Sub frmLogon_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        '--Enterキーを[Tab]キーに変換する
        If e.KeyCode = Keys.Enter Then
            Dim blnKeepEnter As Boolean = True
            ' Only a TextBox turns Enter into Tab, so Enter on a button still presses it.
            If TypeOf Me.ActiveControl Is TextBox Then
                blnKeepEnter = False
            End If
            If blnKeepEnter = False Then
                Dim blnForward As Boolean = (e.Modifiers <> Keys.Shift)
                Me.SelectNextControl(Me.ActiveControl, blnForward, True, True, True)
            End If
        End If
    End Sub
End Class
