''' <summary>
''' Lets the user edit either the login account or the medical institution details held in the
''' single data row of the user master CSV. The shared intSettingFlg picks the mode: 1 edits user
''' and password, 2 edits institution code, name and address, and any other value leaves the form
''' read-only. Load reads the current row into aryUserData. The save button validates the edited
''' half, merges it with the untouched half from aryUserData into the shared aryUser array, and has
''' User_Maintenance rewrite the file. Closing the form always shows the settings menu again.
''' </summary>
Public Class frmSettingUserInfo
    ''' <summary>
    ''' Holds the fields of the file's second line as read at load time. On save, whichever half the
    ''' user did not edit is copied back from here.
    ''' </summary>
    Dim aryUserData() As String

    Private Sub frmSettingUserInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clears the inputs and resets the shared aryUser before the file is read, so a failed
        ' read leaves blank fields rather than values from an earlier visit.
        Call txtClear()

        Const ThisMethod As String = "(frmSettingUserInfo_Load)"
        Dim UserParser As FileIO.TextFieldParser = Nothing
        ' Lets the form see key presses before the focused control does, which
        ' frmSettingUserInfo_KeyDown relies on.
        Me.KeyPreview = True

        txtPass1.PasswordChar = "*"
        txtPass2.PasswordChar = "*"

        Try
            ' Text is read in the system default code page, the same encoding User_Maintenance
            ' writes with.
            UserParser = New FileIO.TextFieldParser(CST_MST_DIR & strUserMST, System.Text.Encoding.Default)
            UserParser.TextFieldType = FileIO.FieldType.Delimited
            UserParser.SetDelimiters(",")
            '1行目なので読み取って捨てる。
            UserParser.ReadLine()

            ' Only the first data row is used; any further rows are ignored.
            aryUserData = UserParser.ReadFields

            If intSettingFlg = 1 Then
                txtUser.Enabled = True
                txtPass1.Enabled = True
                txtPass2.Enabled = True
                txtIryoCode.Enabled = False
                txtIryoName.Enabled = False
                txtIryoAddress.Enabled = False
                grpUser.Enabled = True
                grpIryo.Enabled = False
                lblIryokikan.Visible = False
                txtUser.Select()

            ElseIf intSettingFlg = 2 Then
                txtUser.Enabled = False
                txtPass1.Enabled = False
                txtPass2.Enabled = False
                txtIryoCode.Enabled = True
                txtIryoName.Enabled = True
                txtIryoAddress.Enabled = True
                grpUser.Enabled = False
                grpIryo.Enabled = True
                lblIryokikan.Visible = True

                txtIryoCode.Text = aryUserData(idxUIryoCode)
                txtIryoName.Text = aryUserData(idxUIryoName)
                txtIryoAddress.Text = aryUserData(idxUIryoAddress)
                txtIryoCode.Select()

            Else
                grpUser.Enabled = False
                grpIryo.Enabled = False
                btnSyusei.Enabled = False
                btnClose.Select()
            End If

            UserParser.Close()
            UserParser.Dispose()

        Catch ex As Exception
            ' Handles a failed open or read. The controls may then be only partly set up for the
            ' chosen mode.
            If UserParser IsNot Nothing Then UserParser.Close()
            MessageBox.Show(ex.Message, ThisMethod, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSyusei_Click(sender As Object, e As EventArgs) Handles btnSyusei.Click
        ' Each branch copies the edited fields from the textboxes and the other fields from
        ' aryUserData. The file is written only after the check passes and the user answers Yes,
        ' so leaving early changes nothing on disk.
        If intSettingFlg = 1 Then
            '1.チェック
            If SettingUser_Komoku_Check1() = False Then
                Exit Sub
            End If

            '2.登録処理
            aryUser(idxUUser) = txtUser.Text
            aryUser(idxUPass) = txtPass1.Text
            aryUser(idxUIryoCode) = aryUserData(idxUIryoCode)
            aryUser(idxUIryoName) = aryUserData(idxUIryoName)
            aryUser(idxUIryoAddress) = aryUserData(idxUIryoAddress)

            If MessageBox.Show("表示されたユーザー情報で修正します。", "修正確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        ElseIf intSettingFlg = 2 Then
            '1.チェック
            If SettingUser_Komoku_Check2() = False Then
                Exit Sub
            End If

            '2.登録処理
            aryUser(idxUIryoCode) = txtIryoCode.Text
            aryUser(idxUIryoName) = txtIryoName.Text
            ' Converts full-width characters in the address to half-width before it is stored.
            aryUser(idxUIryoAddress) = StrConv(txtIryoAddress.Text, VbStrConv.Narrow)
            aryUser(idxUUser) = aryUserData(idxUUser)
            aryUser(idxUPass) = aryUserData(idxUPass)

            If MessageBox.Show("表示された医療機関情報で修正します。", "修正確認", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        End If

        Me.Cursor = Cursors.WaitCursor

        If User_Maintenance(aryUser) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' Derives the working file names from the saved code by dropping its first three
            ' characters. For example, "1812345678" gives "J2345678". The two CSV names are built
            ' before ".txt" is appended, so they do not contain that extension.
            strMeisaiFDFile = "J" & aryUser(idxUIryoCode).Substring(3)
            strSinseisyoMST = "VALLEDOR_" & strToriGYM & "_" & strMeisaiFDFile & ".csv"
            strSinseisyoMST_BK = "VALLEDOR_" & strToriGYM & "_" & strMeisaiFDFile & "_BK.csv"
            strMeisaiFDFile = strMeisaiFDFile & ".txt"
            ' The backup made by User_Maintenance is removed only after the write succeeds. After
            ' a failure, the copy stays next to the master.
            System.IO.File.Delete(CST_MST_DIR & strUserMST_BK)

            MessageBox.Show("修正しました。", "完了確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Cursor = Cursors.Default
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

    End Sub

    Private Sub frmSettingUserInfo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs however the form closes, including after a successful save, so the menu comes back
        ' on every path.
        frmSettingMenu.Show()

    End Sub

    Private Sub frmSettingUserInfo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeepEnter As Boolean
        Dim FwdTab As Boolean

        ' When focus is not in a TextBox, Enter moves to the next tab stop, or to the previous one
        ' if Shift is the only modifier held. Inside a TextBox, Enter is left to the control.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            KeepEnter = True
            If TypeOf (Me.ActiveControl) Is System.Windows.Forms.TextBox Then KeepEnter = False
            If KeepEnter = False Then
                FwdTab = If(e.Modifiers = System.Windows.Forms.Keys.Shift, False, True)
                Me.SelectNextControl(Me.ActiveControl, FwdTab, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current master to the backup name, overwriting any old backup, then recreates the
    ''' master with a fixed header and the single row joined by CsvJoin. The file always ends up
    ''' with exactly two lines. Any exception is shown to the user and reported as False, and the
    ''' caller then stops before changing the derived file names.
    ''' </summary>
    Private Function User_Maintenance(ByVal arySettingData) As Boolean
        Const ThisMethod As String = "(User_Maintenance)"

        Try

            System.IO.File.Copy(CST_MST_DIR & strUserMST, CST_MST_DIR & strUserMST_BK, True)

            Dim oWriter As New System.IO.StreamWriter(CST_MST_DIR & strUserMST, False, System.Text.Encoding.Default)
            oWriter.WriteLine("ユーザーID,パスワード,医療機関コード,医療機関名,医療機関住所")
            oWriter.WriteLine(CsvJoin(arySettingData))
            oWriter.Close()
            oWriter.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, ThisMethod, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Checks the user-mode inputs. Every empty field is highlighted before the single message
    ''' appears, so the user sees all the gaps at once.
    ''' </summary>
    Private Function SettingUser_Komoku_Check1() As Boolean
        Const ThisMethod As String = "(SettingUser_Komoku_Check1)"
        Dim wrkSettingChk As Boolean

        Try
            '入力項目チェック
            wrkSettingChk = False

            ' Only half-width spaces are trimmed, so a field holding just full-width spaces counts
            ' as filled.
            If txtUser.Text.Trim(Space(1)) = "" Then
                txtUser.BackColor = Color.LightCoral
                wrkSettingChk = True
            Else
                txtUser.BackColor = Color.White
            End If

            If txtPass1.Text.Trim(Space(1)) = "" Then
                txtPass1.BackColor = Color.LightCoral
                wrkSettingChk = True
            Else
                txtPass1.BackColor = Color.White
            End If

            If txtPass2.Text.Trim(Space(1)) = "" Then
                txtPass2.BackColor = Color.LightCoral
                wrkSettingChk = True
            Else
                txtPass2.BackColor = Color.White
            End If

            If wrkSettingChk = True Then
                MessageBox.Show("入力されていない項目があります。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            ' The passwords are compared untrimmed, exactly as typed.
            If txtPass1.Text <> txtPass2.Text Then
                MessageBox.Show("入力されたパスワードが一致しません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtPass1.BackColor = Color.LightCoral
                txtPass2.BackColor = Color.LightCoral
                Return False

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ThisMethod, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Checks the institution inputs in this order: all filled, numeric, exactly 10 characters
    ''' long, and starting with "18". Each failure highlights the code box, focuses it and stops at
    ''' that check. For example, "2712345678" passes the first three checks and fails the prefix
    ''' check.
    ''' </summary>
    Private Function SettingUser_Komoku_Check2() As Boolean
        Const ThisMethod As String = "(SettingUser_Komoku_Check2)"
        Dim wrkSettingChk As Boolean
        Dim wrkIryou As String

        Try
            '入力項目チェック
            wrkSettingChk = False

            If txtIryoCode.Text.Trim(Space(1)) = "" Then
                txtIryoCode.BackColor = Color.LightCoral
                wrkSettingChk = True
            Else
                txtIryoCode.BackColor = Color.White
            End If

            If txtIryoName.Text.Trim(Space(1)) = "" Then
                txtIryoName.BackColor = Color.LightCoral
                wrkSettingChk = True
            Else
                txtIryoName.BackColor = Color.White
            End If

            ' The address is tested against the empty string without trimming, unlike the other
            ' two fields.
            If txtIryoAddress.Text = "" Then
                txtIryoAddress.BackColor = Color.LightCoral
                wrkSettingChk = True
            Else
                txtIryoAddress.BackColor = Color.White
            End If

            If wrkSettingChk = True Then
                MessageBox.Show("入力されていない項目があります。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            '医療機関コードの項目チェック
            wrkIryou = txtIryoCode.Text
            ' The code is tested with IsNumeric because text can arrive without passing through
            ' the KeyPress filter, for instance from the file at load.
            If IsNumeric(wrkIryou) = False Then
                MessageBox.Show("医療機関コードは数値で入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtIryoCode.BackColor = Color.LightCoral
                txtIryoCode.Focus()
                Return False
            End If

            ' This length check guarantees the Substring(3) in btnSyusei_Click leaves seven
            ' characters in mode 2.
            If wrkIryou.Length <> 10 Then
                MessageBox.Show("医療コードは10桁で入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtIryoCode.BackColor = Color.LightCoral
                txtIryoCode.Focus()
                Return False
            End If
            If wrkIryou.Substring(0, 2) <> "18" Then
                MessageBox.Show("医療機関コードの頭２桁は福井の県番【18】を入力してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtIryoCode.BackColor = Color.LightCoral
                txtIryoCode.Focus()
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, ThisMethod, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Resets every element of the shared aryUser to 0 and clears and unhighlights all six
    ''' textboxes. It returns False only if an exception was shown.
    ''' </summary>
    Public Function txtClear() As Boolean
        Const ThisMethod As String = "(txtClear)"

        Try

            For i As Integer = 0 To aryUser.Length - 1
                aryUser(i) = 0
            Next

            txtUser.Text = ""
            txtUser.BackColor = Color.White

            txtPass1.Text = ""
            txtPass1.BackColor = Color.White

            txtPass2.Text = ""
            txtPass2.BackColor = Color.White

            txtIryoCode.Text = ""
            txtIryoCode.BackColor = Color.White

            txtIryoName.Text = ""
            txtIryoName.BackColor = Color.White

            txtIryoAddress.Text = ""
            txtIryoAddress.BackColor = Color.White

        Catch ex As Exception
            MessageBox.Show(ex.Message, ThisMethod, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

        Return True

    End Function

    Private Sub txtIryoCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIryoCode.KeyPress
        ' Rejects any typed character other than 0 to 9, while still letting Backspace through.
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub
End Class
