Partial Public Class frmSinseisyoMaintenance
    Inherits System.Windows.Forms.Form

    '画面初期化ロード
    Private Sub frmSinseisyoMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 画面初期化
        If txtClear() = False Then
            ' If clearing fails, loading stops here: the fields stay empty and KeyPreview is never
            ' turned on.
            Exit Sub
        End If
        'キープレビューを有効にする
        Me.KeyPreview = True

        '誕生日表示部分譲渡処理
        mdlFunction.BirthPart(arySinseisyo(4))

        '性別表示変換処理
        If arySinseisyo(3) <> "" Then
            ' sexChangeN gets the raw sex code from index 3, and cmbSex is later filled from
            ' strSex.
            sexChangeN(arySinseisyo(3))
        Else
            ' strSex is not a local, so it is cleared here to keep an empty sex field from showing
            ' whatever value strSex held before.
            strSex = ""
        End If
        'テキスト部分譲渡
        txtToriatukai.Text = arySinseisyo(8)     '取扱年月
        txtSinryogetu.Text = arySinseisyo(9)    '診療年月
        txtIryoCode.Text = arySinseisyo(10)      '医療機関コード

        txtJyukyusyaNo.Text = arySinseisyo(0)   '受給者番号
        ' aryBirth is read only after the BirthPart call above was given the birth date from index
        ' 4, so these lines must stay below that call.
        txtNengo.Text = aryBirth(idxNengo)      '年号
        txtYear.Text = aryBirth(idxYear)        '年
        cmbMonth.Text = aryBirth(idxMonth)      '月
        cmbDay.Text = aryBirth(idxDay)          '日
        cmbSex.Text = strSex                    '性別
        txtNameKana.Text = arySinseisyo(1)      '氏名カナ
        txtNameKanji.Text = arySinseisyo(2)     '氏名漢字

        txtHokensyaNo.Text = arySinseisyo(5)    '保険者番号

        txtHihoKigou.Text = arySinseisyo(6)     '被保険者記号
        txtHihoNo.Text = arySinseisyo(7)        '被保険者番号

        cmbSinryoka.Text = arySinseisyo(11)      '診療科
        cmbNyugai.Text = arySinseisyo(12)        '入・外
        cmbHiho.Text = arySinseisyo(13)          '被
        cmbHonnin.Text = arySinseisyo(14)        '本
        cmbCyoki.Text = arySinseisyo(15)         '長
        cmbKyufu.Text = arySinseisyo(16)         '給付区分

        txtNissu.Text = arySinseisyo(17)        '日数
        txtTensu.Text = arySinseisyo(18)        '点数
        txtIchibufutan.Text = arySinseisyo(19)        '一部負担額

        txtKouhi1HoubetuNo.Text = arySinseisyo(20)   '公費1負担者番号
        txtKouhi1Nissu.Text = arySinseisyo(21)     '公費1日数
        txtKouhi1Tensu.Text = arySinseisyo(22)     '公費1点数
        txtKouhi1Futan.Text = arySinseisyo(23)     '公費1負担額

        txtKouhi2HoubetuNo.Text = arySinseisyo(24)     '公費2負担者番号
        txtKouhi2Nissu.Text = arySinseisyo(25)     '公費2日数
        txtKouhi2Tensu.Text = arySinseisyo(26)     '公費2点数
        txtKouhi2Futan.Text = arySinseisyo(27)     '公費2負担額
        txtSyokuKai.Text = arySinseisyo(28)        '食事回数
        txtSyokuRyoyo.Text = arySinseisyo(29)      '食事療養
        txtSyokuFutan.Text = arySinseisyo(30)      '食事負担
        txtKouSyoku1Kai.Text = arySinseisyo(31)    '公食1回数
        txtKouSyoku1Ryoyo.Text = arySinseisyo(32)  '公食1療養
        txtKouSyoku1Futan.Text = arySinseisyo(33)  '公食1負担
        txtKouSyoku2Kai.Text = arySinseisyo(34)    '公食2回数
        txtKouSyoku2Ryoyo.Text = arySinseisyo(35)  '公食2療養
        txtKouSyoku2Futan.Text = arySinseisyo(36)  '公食2負担

        ' The institution code (index 10) and handling month (index 8) are still filled in above,
        ' but the user cannot edit them.
        txtIryoCode.Enabled = False
        txtToriatukai.Enabled = False
    End Sub

End Class
