Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>Jobs 1 to 3: the start form, 初期設定 and the logon.</summary>
Public Class StartTests
    Inherits UiTest

    ''' <summary>
    ''' Creates the application object and calls its protected OnCreateMainForm through reflection.
    ''' It then reads the non-public MainForm property of WindowsFormsApplicationBase, so the
    ''' start-up choice can be seen without running the application.
    ''' </summary>
    Private Shared Function StartForm() As Form
        Dim app As New Global.VelbeRia.My.MyApplication()
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Return CType(GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Form)
    End Function

    <Fact>
    Public Sub StartsWithSetupOnFirstRunAndLogonAfter()
        ' Without a user file the setup screen comes first. Once WriteUser has run, the logon
        ' screen comes first.
        Assert.IsType(Of frmSyokiSettei)(StartForm())
        WriteUser()
        Assert.IsType(Of frmLogon)(StartForm())
    End Sub

    ''' <summary>
    ''' Fills setup with the same user, password, clinic name and address that WriteUser stores.
    ''' Only the clinic code varies.
    ''' </summary>
    Private Sub FillSetup(code As String)
        Dim f = Forms.frmSyokiSettei
        f.Show()
        f.txtUser.Text = "user1"
        f.txtPass1.Text = "pass1"
        f.txtPass2.Text = "pass1"
        f.txtIryoCode.Text = code
        f.txtIryoName.Text = "福井医院"
        f.txtIryoAddress.Text = "福井市大手1-1"
    End Sub

    <Fact>
    Public Sub SetupWritesTheUserAndOpensTheMonthScreen()
        FillSetup("1812345678")
        Answer(DialogResult.Yes)
        Forms.frmSyokiSettei.btnEntry.PerformClick()
        Wait()

        ' Only the confirmation is expected: no completion message follows before the month screen
        ' opens.
        Assert.Equal({"入力された情報で登録します。"}, Messages)
        Assert.Equal({"ユーザーID,パスワード,医療機関コード,医療機関名,医療機関住所", "user1,pass1,1812345678,福井医院,福井市大手1-1"}, ReadLines(CST_MST_DIR & strUserMST))
        Assert.NotNull(Shown("frmToriatukaiYM"))
        Assert.Null(Shown("frmSyokiSettei"))
    End Sub

    <Fact>
    Public Sub SetupRefusesACodeOutsideFukui()
        ' The code's first two digits must be 18, so 28 is refused and no user file is created.
        FillSetup("2812345678")
        Answer(DialogResult.OK)
        Forms.frmSyokiSettei.btnEntry.PerformClick()
        Wait()

        Assert.Equal({"医療機関コードの頭２桁は福井の県番【18】を入力してください。"}, Messages)
        Assert.False(File.Exists(CST_MST_DIR & strUserMST))
        Assert.NotNull(Shown("frmSyokiSettei"))
    End Sub

    <Fact>
    Public Sub LogonChecksTheUserAndPassword()
        WriteUser()
        Dim f = Forms.frmLogon
        f.Show()
        f.txtUser.Text = "user1"
        f.txtPass.Text = "wrong"
        Answer(DialogResult.OK)
        f.btnLogon.PerformClick()
        Wait()
        Assert.Equal({"ユーザーIDまたはパスワードが違います。"}, Messages)
        Assert.Null(Shown("frmToriatukaiYM"))

        f.txtPass.Text = "pass1"
        f.btnLogon.PerformClick()
        ' The second logon expects no message box, so pending window messages are processed here
        ' instead of calling Wait.
        Application.DoEvents()
        Assert.NotNull(Shown("frmToriatukaiYM"))
        Assert.False(f.Visible)
    End Sub
End Class
