Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Text

Partial Public Class frmSinseisyoEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 起動時処理(初期処理)
    ''' </summary>
    Private Sub frmSinseisyoEntry_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' This lets the form see key presses before the focused control does.
        Me.KeyPreview = True

        ' テキストボックスの初期化


        If txtClear() = False Then
            ' When clearing fails, the handler exits before either field is filled or locked.
            Exit Sub
        End If


        ' 取扱団体と医療機関コードを設定する
        txtToriatukai.Text = strToriGYM
        ' The file is decoded with the system default code page, not UTF-8.
        Dim sr As New FileIO.TextFieldParser(CST_MST_DIR & strUserMST, System.Text.Encoding.Default)
        sr.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
        sr.SetDelimiters(",")
        Do While Not sr.EndOfData
            aryUser = sr.ReadFields()
            ' Each pass consumes two records and keeps only the second one, so the first record of
            ' every pair is never used. A pass with no second record ends the loop.
            If sr.EndOfData Then Exit Do
            aryUser = sr.ReadFields()
            ' This takes the third column, so the row must have at least three fields. Later
            ' passes overwrite it, which means the last pair read supplies the code.
            txtIryoCode.Text = aryUser(idxUIryoCode)

            '完成入力ユーザー時は、編集不可にする
            txtToriatukai.Enabled = False
            ' Locking happens only inside the loop, so if the file has no records, both fields
            ' stay editable.
            txtIryoCode.Enabled = False


        Loop
        sr.Close()

    End Sub


End Class
