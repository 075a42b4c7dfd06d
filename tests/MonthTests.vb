''' <summary>Job 4: the handling-month screen.</summary>
Public Class MonthTests
    Inherits UiTest

    <Fact>
    Public Sub OffersTheNewestMonthAndOpensTheMainMenu()
        WriteUser()
        Directory.CreateDirectory(CST_DATA_DIR & "50711")
        Directory.CreateDirectory(CST_DATA_DIR & "50812")
        ' A copy of a month folder, not a month itself: the era lookup passes it by.
        Directory.CreateDirectory(CST_DATA_DIR & "50812 copy")
        Dim f = Forms.frmToriatukaiYM
        f.Show()

        Assert.Equal({"5", "08", "12"}, {f.cmbWareki.Text, f.cmbYear.Text, f.cmbMonth.Text})
        Assert.Equal({"コード番号,年号名", "1,明治", "2,大正", "3,昭和", "4,平成"}, ReadLines(CST_MST_DIR & strNengoMST))
        Assert.Equal({"4"}, f.cmbWareki.Items.Cast(Of String))
        ' Typing the era again looks up that era's newest month folder.
        f.cmbWareki.Text = ""
        f.cmbWareki.Text = "5"
        Assert.Equal({"08", "12"}, {f.cmbYear.Text, f.cmbMonth.Text})

        f.cmbMonth.Text = "00"
        Answer(DialogResult.OK)
        f.btnOK.PerformClick()
        Wait()
        Assert.Equal({"月は1～12を選択してください。"}, Messages)
        Assert.True(f.Visible)
        Assert.Null(Shown("frmMainMenu"))

        strSinseisyoMST = Nothing
        strMeisaiFDFile = Nothing
        f.cmbMonth.Text = "12"
        f.btnOK.PerformClick()
        ' The file names take the clinic code less its first three digits.
        Assert.Equal("VALLEDOR_50812_J2345678.csv", strSinseisyoMST)
        Assert.Equal("J2345678.txt", strMeisaiFDFile)
        Assert.Equal("取扱年月：50812", Forms.frmMainMenu.lblToriYM.Text)
        Assert.NotNull(Shown("frmMainMenu"))
        Assert.False(f.Visible)
    End Sub
End Class
