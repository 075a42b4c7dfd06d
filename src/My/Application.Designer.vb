Option Strict On
Option Explicit On


Namespace My
    
    '起動フォーム：UserMST.csv がなければ初回起動として初期設定画面、あればログオン画面。
    '初期設定画面は取扱年月画面を開いた後に閉じるため、全フォームが閉じられた時に終了する。
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            If Global.System.IO.File.Exists(CST_MST_DIR & strUserMST) Then
                Me.MainForm = Global.VelbeRia.frmLogon
            Else
                Me.MainForm = Global.VelbeRia.frmSyokiSettei
            End If
        End Sub
    End Class
End Namespace
