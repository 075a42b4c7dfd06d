Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: a new program folder (Master, Data, Manual; HTML is the repository's) for
''' each test, the handling month 50812, and steps that answer the program's message boxes, folder
''' dialog and modal forms from the message loop while the code under test waits in them.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "velberia-" & Guid.NewGuid().ToString("N"))
    ''' <summary>The texts of the message boxes answered, in order.</summary>
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly steps As New Queue(Of Tuple(Of Func(Of Boolean), Action))
    Private armed As Boolean
    Private since As Date
    Private failure As Exception

    Protected Sub New()
        For Each d In {"Master", "Data", "Manual"}
            Directory.CreateDirectory(Path.Combine(Root, d))
        Next
        CST_MST_DIR = Path.Combine(Root, "Master") & "/"
        CST_DATA_DIR = Path.Combine(Root, "Data") & "/"
        CST_MANUAL_DIR = Path.Combine(Root, "Manual") & "/"
        CST_HTML_DIR = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../HTML")) & "/"
        strToriG = "5" : strToriYY = "08" : strToriMM = "12" : strToriGYY = "508" : strToriGYM = "50812"
        strSinseisyoMST = "VALLEDOR_50812_J2345678.csv"
        strSinseisyoMST_BK = "VALLEDOR_50812_J2345678_BK.csv"
        strMeisaiFDFile = "J2345678.txt"
        aryJksErrMsg.Clear() : arySssErrMsg.Clear() : aryKanErrMsg.Clear()
    End Sub

    Friend ReadOnly Property Forms As Global.VelbeRia.My.MyProject.MyForms
        Get
            Return Global.VelbeRia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Writes Master\UserMST.csv with one user, as 初期設定 does.</summary>
    Protected Sub WriteUser(Optional code As String = "1812345678")
        WriteLines(CST_MST_DIR & strUserMST, "ユーザーID,パスワード,医療機関コード,医療機関名,医療機関住所", "user1,pass1," & code & ",福井医院,福井市大手1-1")
    End Sub

    Protected Shared Sub WriteLines(file As String, ParamArray lines() As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        System.IO.File.WriteAllLines(file, lines, System.Text.Encoding.Default)
    End Sub

    Protected Shared Function ReadLines(file As String) As String()
        Return System.IO.File.ReadAllLines(file, System.Text.Encoding.Default)
    End Function

    ''' <summary>The rows a search grid shows, each as its first cell and its hidden row number.</summary>
    Protected Shared Function Listed(grid As DataGridView, rowNo As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & "," & CStr(r.Cells(rowNo).Value)).ToArray()
    End Function

    ''' <summary>Answers the next message box with the result, noting its text.</summary>
    Protected Sub Answer(result As DialogResult)
        Later(Function() Box() IsNot Nothing,
              Sub()
                  Dim b = Box()
                  Messages.Add(CStr(b.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(b)))
                  b.DialogResult = result
              End Sub)
    End Sub

    ''' <summary>Chooses the Desktop in the next folder dialog and clicks OK.</summary>
    Protected Sub ChooseDesktop()
        Later(Function() Shown("DialogForm") IsNot Nothing,
              Sub()
                  Dim dialog = Shown("DialogForm")
                  Dim tree = CType(All(dialog).First(Function(c) TypeOf c Is TreeView), TreeView)
                  tree.SelectedNode = tree.Nodes(0)
                  CType(All(dialog).First(Function(c) TypeOf c Is Button AndAlso c.Text = "OK"), Button).PerformClick()
              End Sub)
    End Sub

    ''' <summary>The folder that ChooseDesktop chooses, made if it is missing.</summary>
    Protected Shared Function Desktop() As String
        Dim d = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Directory.CreateDirectory(d)
        Return d & "/"
    End Function

    ''' <summary>Acts on the form once it is shown and no message box is open over it.</summary>
    Protected Sub OnForm(Of T As Form)(act As Action(Of T))
        Later(Function() Box() Is Nothing AndAlso Shown(GetType(T).Name) IsNot Nothing,
              Sub() act(CType(Shown(GetType(T).Name), T)))
    End Sub

    Private Sub Later(ready As Func(Of Boolean), act As Action)
        steps.Enqueue(Tuple.Create(ready, act))
        If Not armed Then Arm()
    End Sub

    ' Each step gets a timer of its own, armed before the step acts, so that the next step still
    ' runs while this one waits in a modal loop. A step that fails or waits in vain ends the
    ' modal loops, and Wait reports it.
    Private Sub Arm()
        armed = True
        since = Date.Now
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick,
            Sub()
                If steps.Count = 0 Then
                    t.Stop() : armed = False
                ElseIf steps.Peek().Item1.Invoke() Then
                    t.Stop()
                    Dim s = steps.Dequeue()
                    If steps.Count > 0 Then Arm() Else armed = False
                    Try
                        s.Item2.Invoke()
                    Catch ex As Exception
                        Fail(ex)
                    End Try
                ElseIf Date.Now > since.AddSeconds(15) Then
                    t.Stop()
                    Fail(New TimeoutException("a step waited in vain; messages: " & String.Join(" / ", Messages)))
                End If
            End Sub
        t.Start()
    End Sub

    Private Sub Fail(ex As Exception)
        If failure Is Nothing Then failure = ex
        steps.Clear() : armed = False
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            f.DialogResult = DialogResult.Cancel
        Next
    End Sub

    ''' <summary>Drops the steps still waiting.</summary>
    Protected Sub Forget()
        steps.Clear()
    End Sub

    ''' <summary>Pumps messages until every step has run, then reports a failed step.</summary>
    Protected Sub Wait()
        Do While armed
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Application.DoEvents()
        If failure IsNot Nothing Then Throw New Exception("a step failed", failure)
    End Sub

    Protected Shared Function Shown(typeName As String) As Form
        Return Application.OpenForms.Cast(Of Form).ToList().FirstOrDefault(Function(f) f.GetType().Name = typeName AndAlso f.Visible)
    End Function

    Private Shared Function Box() As Form
        Return Shown("MessageBoxForm")
    End Function

    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand In All(child)
                Yield grand
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Hide()
            f.Dispose()
        Next
        ' The next test gets new default instances of the forms.
        For Each field In GetType(Global.VelbeRia.My.MyProject.MyForms).GetFields(BindingFlags.Public Or BindingFlags.Instance).Where(Function(x) GetType(Form).IsAssignableFrom(x.FieldType))
            Dim f = CType(field.GetValue(Forms), Form)
            If f IsNot Nothing Then f.Dispose()
            field.SetValue(Forms, Nothing)
        Next
        Application.DoEvents()
        Directory.Delete(Root, True)
    End Sub
End Class
