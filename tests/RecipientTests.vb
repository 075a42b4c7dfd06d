''' <summary>Jobs 5 to 7: recipient entry, search with CSV export and delete, and edit.</summary>
Public Class RecipientTests
    Inherits UiTest

    Private Const Header As String = "受給者番号,受給者氏名（カナ）,受給者氏名（漢字）,性別,生年月日,保険者番号,保険者証記号,保険者証番号"
    ''' <summary>
    ''' The first two numbers share the prefix 011 and the third begins 025, so a search on 011
    ''' finds two of the three rows.
    ''' </summary>
    Private Shared ReadOnly Rows As String() = {
        "01100000001,ﾌｸｲ ﾀﾛｳ,福井　太郎,1,4010101,00001234,,123",
        "01100000002,ﾌｸｲ ﾊﾅｺ,福井　花子,2,4020202,00001234,,124",
        "02500000003,ﾂﾙｶﾞ ｼﾞﾛｳ,敦賀　次郎,1,4030303,00005678,,125"}

    ''' <summary>
    ''' This is the second row again, but with an opening quote before the kanji name that is never
    ''' closed.
    ''' </summary>
    Private Const Malformed As String = "01100000002,ﾌｸｲ ﾊﾅｺ,""福井　花子,2,4020202,00001234,,124"

    ''' <summary>
    ''' Puts the header and the three rows into the recipient master, so that each search and edit
    ''' test starts from the same three records in this order.
    ''' </summary>
    Private Sub WriteRecipients()
        WriteLines(CST_MST_DIR & strJyukyusyaMST, {Header}.Concat(Rows).ToArray())
    End Sub

    ''' <summary>
    ''' Fills every field with valid values for the person in the first row, except the number. The
    ''' stored row shows how entry converts these values: the full-width kana becomes half-width ﾌｸｲ
    ''' ﾀﾛｳ, 男 becomes 1, era 4, year 1, month 01 and day 01 become 4010101, and 1234 is zero-padded
    ''' to 00001234.
    ''' </summary>
    Private Shared Sub Fill(f As frmJyukyusyaEntry, no As String)
        f.txtJyukyusyaNo.Text = no
        f.txtNameKana.Text = "フクイ　タロウ"
        f.txtNameKanji.Text = "福井　太郎"
        f.cmbSex.Text = "男"
        f.txtNengo.Text = "4"
        f.txtYear.Text = "1"
        f.cmbMonth.Text = "01"
        f.cmbDay.Text = "01"
        f.txtHokensyaNo.Text = "1234"
        f.txtHihoNo.Text = "123"
    End Sub

    <Fact>
    Public Sub EntryAppendsARecipientAndRefusesItsNumberAgain()
        ' These variables are filled inside the form callbacks and are only checked after Wait,
        ' once the form has closed and the main menu is back.
        Dim errors As String() = Nothing
        Forms.frmMainMenu.Show()
        ' The first entry has a number that is not yet in the file. The two answers that follow go
        ' to the confirmation message and then to the completion message.
        OnForm(Of frmJyukyusyaEntry)(Sub(f)
                                         Fill(f, "01100000001")
                                         f.btnEntry.PerformClick()
                                     End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaEntry)(Sub(f)
                                         Fill(f, "01100000001")
                                         f.btnEntry.PerformClick()
                                         ' The refusal of a number that is already stored goes to
                                         ' the screen's error list and not to a message box, so it
                                         ' is read here while the form is still open.
                                         errors = f.lstErrMsg.Items.Cast(Of String).ToArray()
                                         ' A stored kanji name that opens a quote and never closes it.
                                         File.AppendAllText(CST_MST_DIR & strJyukyusyaMST, Malformed & vbCrLf, System.Text.Encoding.Default)
                                         ' The number is new, but the entry after the malformed
                                         ' row is still refused: the answered message is the third
                                         ' one counted, and no row is added to the file.
                                         Fill(f, "01100000003")
                                         f.btnEntry.PerformClick()
                                     End Sub)
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaEntry)(Sub(f) f.btnClose.PerformClick())
        ' The OnForm steps and answers set up above only run once this click opens the entry
        ' screen. Wait lets them finish before the asserts.
        Forms.frmMainMenu.btnJyukyusyaEntry.PerformClick()
        Wait()

        Assert.Equal(3, Messages.Count)
        Assert.Equal({"入力された受給者情報を登録します。", "登録しました。"}, Messages.Take(2))
        ' The first entry is appended after the header. The malformed row stays last and
        ' unchanged, because neither later entry wrote anything.
        Assert.Equal({Header, "01100000001,ﾌｸｲ ﾀﾛｳ,福井　太郎,1,4010101,00001234,,123", Malformed}, ReadLines(CST_MST_DIR & strJyukyusyaMST))
        Assert.Equal({"【受給者番号】 入力された受給者番号はすでに登録されています。"}, errors)
        Assert.True(Forms.frmMainMenu.Visible)
    End Sub

    <Fact>
    Public Sub SearchListsExportsAndDeletes()
        WriteRecipients()
        Dim found, label1, label2 As String, exported, left1, left2 As String()
        ' The export file is removed first, so the reads below only see what this test wrote, and
        ' it is removed again at the end.
        Dim outFile = Desktop() & strJyukyusyaOUT
        File.Delete(outFile)
        Forms.frmMainMenu.Show()
        OnForm(Of frmJyukyusyaSearch)(Sub(f)
                                          f.txtSerchJyukyusyaNo.Text = "011"
                                          f.btnSearch.PerformClick()
                                          found = f.lblKensu.Text
                                          ' The export holds the header plus only the two rows
                                          ' that the search found, not the whole file.
                                          f.btnOutCSV.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        ChooseDesktop()
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaSearch)(Sub(f)
                                          exported = ReadLines(outFile)
                                          ' With an empty search every row is listed in file
                                          ' order, so grid row 1 is 01100000002, which is the row
                                          ' deleted here.
                                          f.txtSerchJyukyusyaNo.Text = ""
                                          f.btnSearch.PerformClick()
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(1).Cells(0)
                                          f.btnDelete.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaSearch)(Sub(f)
                                          label1 = f.lblKensu.Text
                                          ' The expected values show that the second listed column
                                          ' is numbered 1, 2 again after the delete.
                                          left1 = Listed(f.dgvSearchResult, 5)
                                          ' Sorted by number, the grid's row 1 is the table's row 0.
                                          f.dgvSearchResult.Sort(f.dgvSearchResult.Columns(0), System.ComponentModel.ListSortDirection.Descending)
                                          ' After the descending sort, grid row 1 holds
                                          ' 01100000001, so this deletes the first stored record.
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(1).Cells(0)
                                          f.btnDelete.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaSearch)(Sub(f)
                                          label2 = f.lblKensu.Text
                                          left2 = Listed(f.dgvSearchResult, 5)
                                          f.btnOutCSV.PerformClick()
                                      End Sub)
        Answer(DialogResult.Yes)
        ChooseDesktop()
        ' The second export takes one more Yes than the first one, at a point where the file from
        ' the first export is already on the desktop.
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaSearch)(Sub(f) f.btnClose.PerformClick())
        Forms.frmMainMenu.btnJyukyusyaSearch.PerformClick()
        Wait()

        Assert.Equal("検索結果： 2件 （全3件）", found)
        Assert.Equal({Header, Rows(0), Rows(1)}, exported)
        Assert.Equal("検索結果： 2件 （全2件）", label1)
        Assert.Equal({"01100000001,1", "02500000003,2"}, left1)
        Assert.Equal("検索結果： 1件 （全1件）", label2)
        Assert.Equal({"02500000003,1"}, left2)
        ' Both deletes reach the master file, so only the 025 row remains, and the later export
        ' matches it.
        Assert.Equal({Header, Rows(2)}, ReadLines(CST_MST_DIR & strJyukyusyaMST))
        Assert.Equal({Header, Rows(2)}, ReadLines(outFile))
        Assert.True(Forms.frmMainMenu.Visible)
        File.Delete(outFile)
    End Sub

    <Fact>
    Public Sub EditRewritesTheChosenRowAndRefusesAnotherRowsNumber()
        WriteRecipients()
        Dim errors As String() = Nothing
        Forms.frmMainMenu.Show()
        OnForm(Of frmJyukyusyaSearch)(Sub(f)
                                          ' An empty search lists all three rows, and row 1 is
                                          ' 01100000002, which is checked when the maintenance
                                          ' screen opens.
                                          f.btnSearch.PerformClick()
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(1).Cells(0)
                                          f.btnSelect.PerformClick()
                                      End Sub)
        OnForm(Of frmJyukyusyaMaintenance)(Sub(f)
                                               Assert.Equal("01100000002", f.txtJyukyusyaNo.Text)
                                               f.txtNameKanji.Text = "福井　春子"
                                               f.btnSyusei.PerformClick()
                                           End Sub)
        Answer(DialogResult.Yes)
        Answer(DialogResult.OK)
        OnForm(Of frmJyukyusyaSearch)(Sub(f)
                                          f.btnSearch.PerformClick()
                                          f.dgvSearchResult.CurrentCell = f.dgvSearchResult.Rows(0).Cells(0)
                                          f.btnSelect.PerformClick()
                                      End Sub)
        OnForm(Of frmJyukyusyaMaintenance)(Sub(f)
                                               ' Giving the first row the number that the third row
                                               ' already holds is refused in the error list. No
                                               ' message box appears and the file is not changed.
                                               f.txtJyukyusyaNo.Text = "02500000003"
                                               f.btnSyusei.PerformClick()
                                               errors = f.lstErrMsg.Items.Cast(Of String).ToArray()
                                               f.btnClose.PerformClick()
                                           End Sub)
        OnForm(Of frmJyukyusyaSearch)(Sub(f) f.btnClose.PerformClick())
        Forms.frmMainMenu.btnJyukyusyaSearch.PerformClick()
        Wait()

        Assert.Equal({"表示された受給者情報で修正します。", "修正しました。"}, Messages)
        Assert.Equal({"【受給者番号】 入力された受給者番号はすでに登録されています。"}, errors)
        ' Only the kanji name of the edited row changes. The other rows and the order of the rows
        ' stay as they were.
        Assert.Equal({Header, Rows(0), Rows(1).Replace("福井　花子", "福井　春子"), Rows(2)}, ReadLines(CST_MST_DIR & strJyukyusyaMST))
        Assert.True(Forms.frmMainMenu.Visible)
    End Sub

    ''' <summary>
    ''' Takes pairs of (column index, new value) and applies them to a fresh split of the first row.
    ''' For example, Check("4", "6010101") changes only the birth date.
    ''' </summary>
    Private Shared Function Check(ParamArray changes() As String) As String()
        Dim row = Rows(0).Split(","c)
        For i = 0 To changes.Length - 1 Step 2
            row(CInt(changes(i))) = changes(i + 1)
        Next
        ' The check adds its messages to this shared list, so the list is cleared first or earlier
        ' cases would show up again.
        aryJksErrMsg.Clear()
        ' Every case below expects True back. The outcome is read only from the messages.
        Assert.True(Jyukyusya_Komoku_Check(row))
        Return aryJksErrMsg.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub RecipientRules()
        Assert.Empty(Check())
        Assert.Equal({"【受給者番号】 受給者番号を入力してください。"}, Check("0", ""))
        Assert.Equal({"【受給者番号】 数値を入力してください。"}, Check("0", "0110000000A"))
        Assert.Equal({"【受給者番号】 桁数が11桁ではありません。"}, Check("0", "0110000000"))
        ' A well-formed eleven-digit number is still refused when its prefix is 031; the 011 and
        ' 025 prefixes of the rows pass.
        Assert.Equal({"【受給者番号】 市町村番号が存在しません。"}, Check("0", "03100000001"))
        Assert.Equal({"【性別】 性別を確認してください。"}, Check("3", "3"))
        Assert.Equal({"【生年月日】 生年月日を正しく入力してください。"}, Check("4", "401010"))
        Assert.Equal({"【生年月日】 年号を確認してください。"}, Check("4", "6010101"))
        Assert.Equal({"【生年月日】 月を確認してください。"}, Check("4", "4011301"))
        Assert.Equal({"【生年月日】 日を確認して下さい。"}, Check("4", "4010431"))
        ' The handling month in these tests is 50812, as the expected file names show. The last
        ' day of that month passes, and the next month's first day is refused.
        Assert.Empty(Check("4", "5081231"))
        Assert.Equal({"【生年月日】 取扱年月以前のデータを入力してください。"}, Check("4", "5090101"))
        ' Two half-width spaces are refused with the full-width message, while a single half-width
        ' space passes.
        Assert.Equal({"【受給資格者氏名（漢字）】 受給資格者氏名（漢字）の姓と名の間のスペースは全角スペースを入力してください。"}, Check("2", "福井  太郎"))
        Assert.Empty(Check("2", "福井 太郎"))
        ' An insurer number of all zeros is treated as if it were not entered.
        Assert.Equal({"【保険者番号】 保険者番号を入力してください。"}, Check("5", "00000000"))
        Assert.Equal({"【保険者番号】 数値を入力してください。"}, Check("5", "0000123A"))
        Assert.Equal({"【被保険者証 番号】 被保険者証番号を入力してください。"}, Check("7", ""))

        ' A half-width space that ends the name once threw. A message box here would be that
        ' error: it is answered so that the test ends, and counted.
        Answer(DialogResult.OK)
        Assert.Empty(Check("2", "福井 "))
        Forget()
        Assert.Empty(Messages)
    End Sub
End Class
