''' <summary>Jobs 12 to 17: the screens of 各種機能 and the way back from them.</summary>
Public Class SettingTests
    Inherits UiTest

    ''' <summary>Opens 各種機能 from the main menu, as a user does.</summary>
    Private Function SettingMenu() As frmSettingMenu
        ' Opens the settings menu the way a user does. Callers set up their OnForm steps first and
        ' then click one of the menu's buttons.
        Forms.frmMainMenu.Show()
        Forms.frmMainMenu.btnSetting.PerformClick()
        Assert.False(Forms.frmMainMenu.Visible)
        Return Forms.frmSettingMenu
    End Function

    <Fact>
    Public Sub PasswordChangeRewritesTheUserAndLogsOn()
        WriteUser()
        OnForm(Of frmSettingUserInfo)(Sub(f)
                                          ' The same screen serves two buttons: from the password
                                          ' button only the user fields can be edited, and from
                                          ' the clinic button only the clinic fields can.
                                          Assert.False(f.txtIryoCode.Enabled)
                                          f.txtUser.Text = "user2"
                                          f.txtPass1.Text = "pass2"
                                          ' The two passwords differ, so the mismatch message is
                                          ' answered and nothing is written. The second callback
                                          ' then corrects the password.
                                          f.txtPass2.Text = "pass3"
                                          f.btnSyusei.PerformClick()
                                      End Sub)
        Answer(DialogResult.OK)
        OnForm(Of frmSettingUserInfo)(Sub(f)
                                          f.txtPass2.Text = "pass2"
                                          f.btnSyusei.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        SettingMenu().btnPassChange.PerformClick()
        Wait()

        Assert.Equal({"入力されたパスワードが一致しません。", "表示されたユーザー情報で修正します。", "修正しました。"}, Messages)
        ' The user ID and the password are replaced, while the clinic fields keep WriteUser's
        ' values.
        Assert.Equal({"ユーザーID,パスワード,医療機関コード,医療機関名,医療機関住所", "user2,pass2,1812345678,福井医院,福井市大手1-1"}, ReadLines(CST_MST_DIR & strUserMST))
        Assert.True(Forms.frmSettingMenu.Visible)
        Forms.frmSettingMenu.btnReturn.PerformClick()
        Assert.True(Forms.frmMainMenu.Visible)

        Forms.frmMainMenu.Hide()
        Forms.frmLogon.Show()
        ' Logging on with the new ID and password reaches the month screen, which shows that logon
        ' reads the rewritten file.
        Forms.frmLogon.txtUser.Text = "user2"
        Forms.frmLogon.txtPass.Text = "pass2"
        Forms.frmLogon.btnLogon.PerformClick()
        Assert.NotNull(Shown("frmToriatukaiYM"))
    End Sub

    <Fact>
    Public Sub ClinicChangeRewritesTheClinicAndTheFileNames()
        WriteUser()
        OnForm(Of frmSettingUserInfo)(Sub(f)
                                          Assert.Equal("1812345678", f.txtIryoCode.Text)
                                          Assert.False(f.txtUser.Enabled)
                                          ' A nine-digit code is refused with the ten-digit
                                          ' message before the valid code is entered.
                                          f.txtIryoCode.Text = "189876543"
                                          f.btnSyusei.PerformClick()
                                      End Sub)
        Answer(DialogResult.OK)
        OnForm(Of frmSettingUserInfo)(Sub(f)
                                          f.txtIryoCode.Text = "1898765432"
                                          f.txtIryoName.Text = "敦賀医院"
                                          f.txtIryoAddress.Text = "敦賀市中央町1-1，2階"
                                          f.btnSyusei.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        SettingMenu().btnIryokikan.PerformClick()
        Wait()

        Assert.Equal({"医療コードは10桁で入力してください。", "表示された医療機関情報で修正します。", "修正しました。"}, Messages)
        ' The address, narrowed, holds a comma: it is quoted so that it stays one field.
        Assert.Equal("user1,pass1,1898765432,敦賀医院,""敦賀市中央町1-1,2階""", ReadLines(CST_MST_DIR & strUserMST)(1))
        ' The file names follow the new code: 1898765432 loses 189, which gives J8765432.
        Assert.Equal("VALLEDOR_50812_J8765432.csv", strSinseisyoMST)
        Assert.Equal("J8765432.txt", strMeisaiFDFile)
        Assert.True(Forms.frmSettingMenu.Visible)
    End Sub

    <Fact>
    Public Sub DeletesTheMonthsClaims()
        ' A claims file is placed in the handling month's folder. The three answers are for the
        ' delete confirmation, the completion message and the second click's message.
        WriteLines(CST_DATA_DIR & "50812/" & strSinseisyoMST, "header", "row")
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        Answer(DialogResult.OK)
        Dim menu = SettingMenu()
        menu.btnSinseisyoClear.PerformClick()
        ' The whole month folder is removed, not just the file, so the second click finds no
        ' claims.
        Assert.False(Directory.Exists(CST_DATA_DIR & "50812"))
        menu.btnSinseisyoClear.PerformClick()
        Wait()

        Assert.Equal({"""50812""取扱年月分の申請書情報を削除します。よろしいですか？", "削除が完了しました。", "申請書情報が登録されていません。"}, Messages)
    End Sub

    <Fact>
    Public Sub EraMasterTakesANewEra()
        WriteLines(CST_MST_DIR & strNengoMST, "コード番号,年号名", "1,明治", "2,大正", "3,昭和", "4,平成")
        WriteUser()
        OnForm(Of frmSettingNengo)(Sub(f)
                                       ' The four eras plus the grid's empty new-entry row make
                                       ' five rows.
                                       Assert.Equal(5, f.dgvNengoSet.Rows.Count)
                                       ' 大正's name deleted, then 5, Tab, 令和 typed into the new-entry row, as a
                                       ' user types them.
                                       Dim g = f.dgvNengoSet
                                       g.CurrentCell = g.Rows(1).Cells(1)
                                       g.BeginEdit(True)
                                       g.EditingControl.Text = ""
                                       g.CurrentCell = g.Rows(4).Cells(0)
                                       g.BeginEdit(True)
                                       g.EditingControl.Text = "5"
                                       g.CurrentCell = g.Rows(4).Cells(1)
                                       g.BeginEdit(True)
                                       g.EditingControl.Text = "令和"
                                       ' EndEdit commits the last typed cell so that the save
                                       ' reads 令和.
                                       g.EndEdit()
                                       f.btnSyusei.PerformClick()
                                   End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        SettingMenu().btnNengoSetting.PerformClick()
        Wait()

        ' The emptied name keeps its code 2 with a blank name, and the new era is appended after
        ' 4.
        Assert.Equal({"コード番号,年号名", "1,明治", "2,", "3,昭和", "4,平成", "5,令和"}, ReadLines(CST_MST_DIR & strNengoMST))
        Assert.True(Forms.frmSettingMenu.Visible)
        ' Opened again, the screen lists the file anew, with the new-entry row last.
        Dim again As String() = Nothing
        OnForm(Of frmSettingNengo)(Sub(f)
                                       again = Listed(f.dgvNengoSet, 1)
                                       f.btnClose.PerformClick()
                                   End Sub)
        Forms.frmSettingMenu.btnNengoSetting.PerformClick()
        Wait()
        ' The final "," is the empty new-entry row.
        Assert.Equal({"1,明治", "2,", "3,昭和", "4,平成", "5,令和", ","}, again)
        Forms.frmToriatukaiYM.Show()
        ' Adding era 5 grows the month screen's era list from 4 alone to 4 and 5.
        Assert.Equal({"4", "5"}, Forms.frmToriatukaiYM.cmbWareki.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub ManualOpensTheManualFolder()
        ' A message box here would be an error: it is answered so that the test ends, and counted.
        Answer(DialogResult.OK)
        SettingMenu().btnOpenManual.PerformClick()
        Assert.Empty(Messages)
        Forget()
    End Sub
End Class
