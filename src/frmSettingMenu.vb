' Settings menu that sends each button to a dialog or an action, with this form as the hub. Two
' buttons open the same user-info dialog after setting the shared intSettingFlg to 1 or 2. One
' deletes the data folder for the current strToriGYM after a confirmation. Other buttons open the
' manual and the era-name editor. Closing the form by any route shows frmMainMenu again.
Option Explicit On

Imports System.IO

Public Class frmSettingMenu

    '----------------------------------------------------------
    'メニュー読み込み時処理
    'GUI制御
    '----------------------------------------------------------
    Private Sub frmSettingMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnPassChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassChange.Click
        ' The flag must be set before ShowDialog, as it is the only thing that differs between
        ' this handler and btnIryokikan_Click.
        intSettingFlg = 1
        frmSettingUserInfo.ShowDialog()
    End Sub

    Private Sub btnIryokikan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIryokikan.Click
        intSettingFlg = 2
        frmSettingUserInfo.ShowDialog()
    End Sub

    Private Sub btnSinseisyoClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSinseisyoClear.Click
        Dim strfuncName As String = "(btnSinseisyoClear)"

        Try
            'メインメニュー、続きからの時だけ
            If System.IO.Directory.Exists(CST_DATA_DIR & strToriGYM) = True Then
                If MessageBox.Show("""" & strToriGYM & """取扱年月分の申請書情報を削除します。よろしいですか？", "申請書情報削除確認", _
                                             MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    ' The delete is recursive, removing every file and subfolder. A failure
                    ' partway can leave part of the folder removed, and the catch then shows the
                    ' error.
                    Directory.Delete(CST_DATA_DIR & strToriGYM, True)
                    MessageBox.Show("削除が完了しました。", "削除確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    'いいえ（処理終了）
                    Exit Sub
                End If

            Else '取扱年月台帳が存在しない場合
                MessageBox.Show("申請書情報が登録されていません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

        Catch ex As Exception
            ' The caption carries the handler name so the failing button can be identified.
            MessageBox.Show(ex.Message, strfuncName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub btnOpenManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenManual.Click

        Dim strfunName = "(btnOpenManual)"

        Try
            ShellOpen(CST_MANUAL_DIR)

        Catch ex As Exception
            MessageBox.Show(ex.Message, strfunName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNengoSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNengoSetting.Click
        frmSettingNengo.ShowDialog()
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ' Closing raises FormClosing, which shows the main menu again.
        Me.Close()
    End Sub

    '----------------------------------------------------------
    'フォームクローズ時
    '----------------------------------------------------------
    Private Sub frmSettingMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'メニューフォームを表示
        frmMainMenu.Show()
    End Sub
End Class
