''' <summary>Job 11: the submission data (国保連提出データ出力) and its sheet.</summary>
Public Class SubmissionTests
    Inherits UiTest

    ''' <summary>
    ''' This is the handling month's folder, with a trailing slash so that file names can be
    ''' appended to it.
    ''' </summary>
    Private ReadOnly MonthDir As String = CST_DATA_DIR & "50812/"

    <Fact>
    Public Sub WritesTheRecordsCopiesThemAndCountsTheSheet()
        WriteUser()
        ' The first two rows have 011 and 013 numbers and the third has a 025 number. The sheet
        ' counts the first two under 福井市 and the third under 敦賀市.
        WriteLines(MonthDir & strSinseisyoMST, "header",
                   "01100000001,ﾌｸｲ ﾀﾛｳ,福井　太郎,1,4010101,00001234,,123,50812,50811,1812345678,01,2,1,1,0,07,3,500,1500,,,,,,,,,,,,,,,,,",
                   "01300000002,ﾌｸｲ ﾊﾅｺ,福井　花子,2,4020202,00001234,,124,50812,50811,1812345678,01,2,1,1,0,07,2,300,900,,,,,,,,,,,,,,,,,",
                   "02500000003,ﾂﾙｶﾞ ｼﾞﾛｳ,敦賀　次郎,1,4030303,00005678,,125,50812,50810,1812345678,01,2,1,1,0,08,1,200,400,,,,,,,,,,,,,,,,,")
        ' Fourteen month folders: the oldest goes first, then the handling month's own folder is
        ' the oldest but is kept for the sheet, and the next oldest goes.
        For Each m In {"50712", "50901", "50902", "50903", "50904", "50905", "50906", "50907", "50908", "50909", "50910", "50911", "50912"}
            Directory.CreateDirectory(CST_DATA_DIR & m)
        Next
        Dim copy = Desktop() & strMeisaiFDFile
        File.Delete(copy)
        Forms.frmMainMenu.Show()
        ' The answers are for the confirmation, the desktop folder choice and the closing message,
        ' which starts with 終了しました。.
        Answer(DialogResult.Yes)
        ChooseDesktop()
        Answer(DialogResult.OK)
        Forms.frmMainMenu.btnSinseisyoDataOut.PerformClick()
        Wait()

        Assert.Equal(2, Messages.Count)
        Assert.StartsWith("終了しました。", Messages(1))
        Dim sjis = System.Text.Encoding.GetEncoding(932)
        Dim records = ReadLines(MonthDir & strMeisaiFDFile)
        Assert.Equal(3, records.Length)
        ' Each record has a fixed width of 300 bytes in Shift_JIS (code page 932), so double-byte
        ' names count twice.
        Assert.All(records, Sub(r) Assert.Equal(300, sjis.GetByteCount(r)))
        Dim kouhi = "00" & "00" & "00000000" & "0000000" & "000000"
        Assert.Equal("50812" & "50811" & "1812345678" & "01100000001" & "ﾌｸｲ ﾀﾛｳ".PadRight(20) & "福井　太郎" & Space(14) &
                     "01" & "00001234" & Space(20) & "123".PadRight(15) & "1" & "4010101" & "2" & "1" & "1" & "0" & "07" &
                     "03" & "00000500" & "0" & "00001500" & "000000" & kouhi & kouhi &
                     "00" & "000000" & "000000" & "00" & "000000" & "000000" & "00" & "000000" & "000000" & "00000000000" & Space(38),
                     records(0))
        Assert.Equal(File.ReadAllBytes(MonthDir & strMeisaiFDFile), File.ReadAllBytes(copy))
        Assert.False(Directory.Exists(CST_DATA_DIR & "50712"))
        Assert.False(Directory.Exists(CST_DATA_DIR & "50901"))
        ' Of the fourteen month folders, two are removed, which leaves twelve.
        Assert.Equal(12, Directory.GetDirectories(CST_DATA_DIR).Length)

        Dim sheet = ReadLines(MonthDir & "50812_Soukatu.htm")
        ' The count in the sheet's cell for a municipality (or 合計) and a column of mdlTeigi.
        Dim count = Function(city As String, column As Integer) sheet(Array.IndexOf(sheet, "<tr><th>" & city & "</th>") + 1 + column).Replace("<td align=""right"">", "").Replace("</td>", "")
        Assert.Equal({"1", "1", "0", "2"}, {count("福井市", idxCode012), count("福井市", idxCode3), count("福井市", idxCode45), count("福井市", idxCodeAll)})
        Assert.Equal({"1", "1"}, {count("敦賀市", idxCode45), count("敦賀市", idxCodeAll)})
        ' The 合計 column for all claims holds 3, one for each claim row.
        Assert.Equal({"1", "1", "1", "3"}, {count("合計", idxCode012), count("合計", idxCode3), count("合計", idxCode45), count("合計", idxCodeAll)})
        Assert.Contains("<p>医療機関コード：　　1812345678</p>", sheet)
        Assert.Contains("<p>保険医療機関の　　福井市大手1-1</p>", sheet)
        Assert.Contains("<p>名称及び所在地：　福井医院</p>", sheet)
        File.Delete(copy)
    End Sub

    <Fact>
    Public Sub RefusesAMonthWithoutClaims()
        WriteUser()
        Forms.frmMainMenu.Show()
        Answer(DialogResult.OK)
        Forms.frmMainMenu.btnSinseisyoDataOut.PerformClick()
        Wait()

        Assert.Equal({"申請書ファイルが登録されていません。"}, Messages)
        ' The refusal comes before any folder is made, so the data directory stays empty.
        Assert.Empty(Directory.GetFileSystemEntries(CST_DATA_DIR))
    End Sub
End Class
