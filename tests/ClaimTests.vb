Imports System.Reflection

''' <summary>Jobs 8 to 10: claim entry, search with CSV export and delete, and edit.</summary>
Public Class ClaimTests
    Inherits UiTest

    ''' <summary>
    ''' Drives the claim entry, search and edit screens from start to finish, and also calls the
    ''' claim checks directly. Each UI test first writes its CSV input and opens forms from the main
    ''' menu. It then acts inside OnForm callbacks and answers the message boxes in the order they
    ''' appear. It asserts only after Wait, once the main menu is visible again. Claims(0) is the
    ''' baseline row that Check edits by column index, so each expected message traces back to one
    ''' or two changed fields.
    ''' </summary>
    Private Const Recipient As String = "01100000001,ﾌｸｲ ﾀﾛｳ,福井　太郎,1,4010101,00001234,,123"
    ''' <summary>
    ''' Each row has 37 columns: the eight recipient columns, then handling month (8), treatment
    ''' month (9), medical code (10), up to days (17), points (18) and copayment (19). Columns 20 to
    ''' 36 hold public-expense and meal values and are blank here. Rows 0 and 1 begin with 011 and
    ''' row 2 does not, which the search filter relies on.
    ''' </summary>
    Private Shared ReadOnly Claims As String() = {
        Recipient & ",50812,50811,1812345678,01,2,1,1,0,07,3,500,1500,,,,,,,,,,,,,,,,,",
        "01100000002,ﾌｸｲ ﾊﾅｺ,福井　花子,2,4020202,00001234,,124,50812,50811,1812345678,01,2,1,1,0,07,2,300,900,,,,,,,,,,,,,,,,,",
        "02500000003,ﾂﾙｶﾞ ｼﾞﾛｳ,敦賀　次郎,1,4030303,00005678,,125,50812,50810,1812345678,01,2,1,1,0,08,1,200,400,,,,,,,,,,,,,,,,,"}

    ''' <summary>
    ''' Claims go under the folder named by handling month 50812. The entry screen shows this month
    ''' locked, and column 8 of every claim holds it.
    ''' </summary>
    Private ReadOnly ClaimFile As String = CST_DATA_DIR & "50812/" & strSinseisyoMST

    ''' <summary>
    ''' Invokes a protected On* method of Control through reflection, so the control's own event
    ''' handlers run as if a key had been pressed.
    ''' </summary>
    Private Shared Sub Raise(c As Control, name As String, args As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args})
    End Sub

    ''' <summary>
    ''' Enter on the recipient number loads the recipient columns from the master, and the rest are
    ''' typed in. Treatment month 50811 has 30 days, so "3" days passes and "31" is rejected.
    ''' </summary>
    Private Shared Sub FillClaim(f As frmSinseisyoEntry, days As String)
        f.txtJyukyusyaNo.Text = "01100000001"
        Raise(f.txtJyukyusyaNo, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        f.txtSinryogetu.Text = "50811"
        f.cmbSinryoka.Text = "01"
        f.cmbNyugai.Text = "2"
        f.cmbHiho.Text = "1"
        f.cmbHonnin.Text = "1"
        f.cmbCyoki.Text = "0"
        f.cmbKyufu.Text = "07"
        f.txtNissu.Text = days
        f.txtTensu.Text = "500"
        f.txtIchibufutan.Text = "1500"
    End Sub

    ''' <summary>
    ''' The first entry is confirmed with Yes and then OK, which gives a 37-column header plus
    ''' Claims(0). The second entry, with 31 days, stops at the error list, so the file still holds
    ''' two lines.
    ''' </summary>
    <Fact>
    Public Sub EntryFillsTheRecipientAndAppendsTheClaim()
        WriteUser()
        ' A second user row: the screen still shows the first one's code.
        File.AppendAllText(CST_MST_DIR & strUserMST, "user2,pass2,1898765432,敦賀医院,敦賀市中央町1-1" & vbCrLf, System.Text.Encoding.Default)
        WriteLines(CST_MST_DIR & strJyukyusyaMST, "header", Recipient)
        Dim filled As String() = Nothing, locked As Object() = Nothing, errors As String() = Nothing
        ' The same event objects are inspected after the handler runs: the letter is marked
        ' Handled, so it is never typed, and the digit is not.
        Dim letter As New KeyPressEventArgs("a"c), digit As New KeyPressEventArgs("1"c)
        Forms.frmMainMenu.Show()
        OnForm(Of frmSinseisyoEntry)(Sub(f)
                                         locked = {f.txtToriatukai.Text, f.txtToriatukai.Enabled, f.txtIryoCode.Text, f.txtIryoCode.Enabled}
                                         Raise(f.txtSyokuKai, "OnKeyPress", letter)
                                         Raise(f.txtSyokuKai, "OnKeyPress", digit)
                                         FillClaim(f, "3")
                                         filled = {f.txtNameKana.Text, f.txtNameKanji.Text, f.cmbSex.Text, f.txtNengo.Text, f.txtYear.Text, f.cmbMonth.Text, f.cmbDay.Text, f.txtHokensyaNo.Text, f.txtHihoNo.Text}
                                         f.btnEntry.PerformClick()
                                     End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmSinseisyoEntry)(Sub(f)
                                         FillClaim(f, "31")
                                         f.btnEntry.PerformClick()
                                         errors = f.lstErrMsg.Items.Cast(Of String).ToArray()
                                         f.btnClose.PerformClick()
                                     End Sub)
        Forms.frmMainMenu.btnSinseisyoEntry.PerformClick()
        Wait()

        Assert.Equal({"50812", False, "1812345678", False}, locked)
        Assert.True(letter.Handled)
        Assert.False(digit.Handled)
        ' Birth 4010101 comes back split into era 4 and two-digit year, month and day 01, and sex
        ' code 1 shows as 男.
        Assert.Equal({"ﾌｸｲ ﾀﾛｳ", "福井　太郎", "男", "4", "01", "01", "01", "00001234", "123"}, filled)
        Assert.Equal({"入力された申請書情報を登録します。", "登録しました。"}, Messages)
        Dim lines = ReadLines(ClaimFile)
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("受給資格者番号,受給者氏名（カナ）,", lines(0))
        Assert.Equal(37, lines(0).Split(","c).Length)
        Assert.Equal(Claims(0), lines(1))
        Assert.Equal({"【日数】 診療年月の日数を超えています。"}, errors)
        Assert.True(Forms.frmMainMenu.Visible)
    End Sub

    ''' <summary>
    ''' The filter 011 lists two of the three rows. Deleting the second row of the full list removes
    ''' Claims(1). The second export gets one more Yes than the first and then holds only the
    ''' remaining rows.
    ''' </summary>
    <Fact>
    Public Sub SearchListsExportsAndDeletes()
        WriteLines(ClaimFile, {"header"}.Concat(Claims).ToArray())
        Dim found, label As String, exported, left, afterDelete As String()
        Dim outFile = Desktop() & strSinseisyoOUT
        File.Delete(outFile)
        Forms.frmMainMenu.Show()
        OnForm(Of frmSinseisyoSearch)(Sub(f)
                                          f.txtSerchJyukyusyaNo.Text = "011"
                                          f.btnSearch.PerformClick()
                                          found = f.lblKensu.Text
                                          f.btnOutCSV.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        ChooseDesktop()
        Answer(DialogResult.OK)
        OnForm(Of frmSinseisyoSearch)(Sub(f)
                                          exported = ReadLines(outFile)
                                          f.txtSerchJyukyusyaNo.Text = ""
                                          f.btnSearch.PerformClick()
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(1).Cells(0)
                                          f.btnDelete.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmSinseisyoSearch)(Sub(f)
                                          label = f.lblKensu.Text
                                          left = Listed(f.dgvSearchResult, 6)
                                          f.btnOutCSV.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        ChooseDesktop()
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmSinseisyoSearch)(Sub(f)
                                          afterDelete = ReadLines(ClaimFile)
                                          ' The only row listed is deleted, then 削除 is pressed with no row left.
                                          f.txtSerchJyukyusyaNo.Text = "01100000001"
                                          f.btnSearch.PerformClick()
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(0).Cells(0)
                                          f.btnDelete.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmSinseisyoSearch)(Sub(f) f.btnDelete.PerformClick())
        Answer(DialogResult.Yes)
        OnForm(Of frmSinseisyoSearch)(Sub(f) f.btnClose.PerformClick())
        Forms.frmMainMenu.btnSinseisyoSearch.PerformClick()
        Wait()

        Assert.Equal("検索結果： 2件 （全3件）", found)
        Assert.StartsWith("受給資格者番号,", exported(0))
        Assert.Equal({Claims(0), Claims(1)}, exported.Skip(1))
        Assert.Equal("検索結果： 2件 （全2件）", label)
        Assert.Equal({"01100000001,1", "02500000003,2"}, left)
        Assert.Equal({"header", Claims(0), Claims(2)}, afterDelete)
        Assert.Equal({exported(0), Claims(0), Claims(2)}, ReadLines(outFile))
        Assert.Equal({"header", Claims(2)}, ReadLines(ClaimFile))
        Assert.True(Forms.frmMainMenu.Visible)
        File.Delete(outFile)
    End Sub

    <Fact>
    Public Sub EditRewritesTheChosenRow()
        WriteLines(ClaimFile, {"header"}.Concat(Claims).ToArray())
        Forms.frmMainMenu.Show()
        OnForm(Of frmSinseisyoSearch)(Sub(f)
                                          f.btnSearch.PerformClick()
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(1).Cells(0)
                                          f.btnSelect.PerformClick()
                                      End Sub)
        OnForm(Of frmSinseisyoMaintenance)(Sub(f)
                                               Assert.Equal("01100000002", f.txtJyukyusyaNo.Text)
                                               f.txtTensu.Text = "350"
                                               f.btnSyusei1.PerformClick()
                                           End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        ' The search screen is open here because closing the maintenance form shows it again.
        OnForm(Of frmSinseisyoSearch)(Sub(f) f.btnClose.PerformClick())
        Forms.frmMainMenu.btnSinseisyoSearch.PerformClick()
        Wait()

        Assert.Equal({"表示された申請書情報で修正します。", "完了しました。"}, Messages)
        Assert.Equal({"header", Claims(0), Claims(1).Replace(",300,900,", ",350,900,"), Claims(2)}, ReadLines(ClaimFile))
        Assert.True(Forms.frmMainMenu.Visible)
    End Sub

    ''' <summary>
    ''' Takes pairs of column index and value and applies them to a fresh split of Claims(0). It
    ''' runs both the field check and the cross-field check, and both must return True. Unlike the
    ''' edit button, the cross-field check runs even when there are field errors, so some cases
    ''' expect both kinds of message.
    ''' </summary>
    Private Shared Function Check(ParamArray changes() As String) As String()
        Dim row = Claims(0).Split(","c)
        For i = 0 To changes.Length - 1 Step 2
            row(CInt(changes(i))) = changes(i + 1)
        Next
        arySssErrMsg.Clear() : aryKanErrMsg.Clear() : aryJksErrMsg.Clear()
        Assert.True(Sinseisyo_Komoku_Check(row))
        Assert.True(Sinseisyo_Kanren_Check(row))
        Return aryJksErrMsg.Cast(Of String).Concat(arySssErrMsg.Cast(Of String)).Concat(aryKanErrMsg.Cast(Of String)).ToArray()
    End Function

    <Fact>
    Public Sub ClaimRules()
        Assert.Empty(Check())
        ' Against handling month 50812, 50901 is later and 50712 is a year or more earlier, while
        ' 50801 falls inside the range.
        Assert.Equal({"【診療年月】 取扱年月を超えるデータは登録できません。"}, Check("9", "50901"))
        Assert.Equal({"【診療年月】 取扱年月より１年以上前のデータは登録できません。"}, Check("9", "50712"))
        Assert.Empty(Check("9", "50801"))
        ' Law number 11 in the first public-expense slot with inpatient code 2 fails, and it
        ' passes once column 12 is 1. Law number 23 in the second slot fails the same way.
        Assert.Equal({"【入外区分】 第一公費法別番号が11,20,22,23の場合、入外区分は1でなければいけません。"}, Check("20", "11"))
        Assert.Empty(Check("20", "11", "12", "1"))
        Assert.Equal({"【入外区分】 第二公費法別番号が11,20,22,23の場合、入外区分は1でなければいけません。"}, Check("20", "12", "24", "23"))
        ' Changing only the third digit of the recipient number to 0 makes inpatient code 1
        ' invalid.
        Assert.Equal({"【入外区分】 事業番号が0のため、入外区分は2でなければいけません。"}, Check("0", "01000000001", "12", "1"))
        Assert.Equal({"【日数】 診療年月の日数を超えています。"}, Check("17", "31"))
        Assert.Empty(Check("9", "50810", "17", "31"))
        ' Baseline days are 3 and points are 500, so 4 public-expense days or 600 public-expense
        ' points exceed them.
        Assert.Equal({"【第一公費　日数】 診療実日数を超えています。"}, Check("20", "12", "21", "4"))
        Assert.Equal({"【第一公費　点数】 第一公費点数が決定点数を超えています。"}, Check("20", "12", "22", "600"))
        Assert.Equal({"【第二公費　点数】 第二公費点数が決定点数を超えています。"}, Check("20", "12", "24", "12", "26", "600"))
        ' Copayment is 1500. 1000 plus 600 exceeds it and is reported on both public-expense
        ' fields, while 900 plus 600 equals it and passes.
        Assert.Equal({"【第一公費　患者負担額】 第一公費患者負担額＋第二公費患者負担額の金額が一部負担金を超えています。",
                      "【第二公費　患者負担額】 第一公費患者負担額＋第二公費患者負担額の金額が一部負担金を超えています。"},
                     Check("20", "12", "23", "1000", "24", "12", "27", "600"))
        Assert.Empty(Check("20", "12", "23", "900", "24", "12", "27", "600"))
        ' With inpatient code 1 and 3 days, 10 meals exceed 3 times 3 and 9 pass. The 9 meals fail
        ' again when the third digit of the medical code is 2 instead of 1.
        Assert.Equal({"【食事　回数】 診療実日数 * 3 の回数を超えています。"}, Check("12", "1", "28", "10", "29", "1000", "30", "500"))
        Assert.Empty(Check("12", "1", "28", "9", "29", "1000", "30", "500"))
        Assert.Equal({"【食事　回数】 医療機関コードを確認してください。点数区分は1および3でなければいけません。"}, Check("10", "1822345678", "12", "1", "28", "9", "29", "1000", "30", "500"))
        ' 06 is below the benefit range of 07 to 09, and points of 0 are rejected.
        Assert.Equal({"【給付割合】 給付割合は07～09を入力してください。"}, Check("16", "06"))
        Assert.Equal({"【点数】 オールゼロは無効です。"}, Check("18", "0"))

        ' Blank, short or space-only fields that the checks once converted and threw on. A message
        ' box here would be that error: it is answered so that the test ends, and counted.
        Answer(DialogResult.OK)
        ' An empty handling month also brings the out-of-range message. A three-digit treatment
        ' month gets the length and validity messages but no range message.
        Assert.Equal({"【取扱年月】 取扱年月を入力してください。", "【診療年月】 診療年月を確認して下さい。", "【診療年月】 取扱年月を超えるデータは登録できません。"}, Check("8", ""))
        Assert.Equal({"【診療年月】 5桁で入力してください。", "【診療年月】 診療年月を確認して下さい。"}, Check("9", "508"))
        ' Empty days or points are reported as missing and are not compared with the
        ' public-expense values.
        Assert.Equal({"【日数】 診療実日数を入力してください。"}, Check("17", "", "20", "12", "21", "2"))
        Assert.Equal({"【点数】 点数を入力してください。"}, Check("18", "", "20", "12", "22", "100"))
        ' A meal field holding only spaces, with the other meal columns filled, raises no message.
        Assert.Empty(Check("12", "1", "29", "   ", "31", "1", "32", "500"))
        Forget()
        Assert.Empty(Messages)
    End Sub
End Class
