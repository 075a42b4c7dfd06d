' Loads one stored record into this maintenance form when it opens, copying each entry of
' arySinseisyo into its matching text box or combo box. Birth date and sex are converted before
' display: the birth entry is handed to mdlFunction.BirthPart and the four date controls then read
' aryBirth, while sex is shown through strSex. The load stops early if txtClear reports failure.
Partial Public Class frmSinseisyoMaintenance
    Inherits System.Windows.Forms.Form

    '画面初期化ロード
    Private Sub frmSinseisyoMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 画面初期化
        If txtClear() = False Then
            ' When txtClear returns False, loading ends here: KeyPreview stays off and no value
            ' from arySinseisyo reaches the controls.
            Exit Sub
        End If
        'キープレビューを有効にする
        Me.KeyPreview = True

        '誕生日表示部分譲渡処理
        mdlFunction.BirthPart(arySinseisyo(idxBirth))

        '性別表示変換処理
        If arySinseisyo(idxSex) <> "" Then
            ' A non-empty sex entry goes through sexChangeN; cmbSex below shows strSex rather than
            ' the raw entry.
            sexChangeN(arySinseisyo(idxSex))
        Else
            ' An empty entry resets strSex so cmbSex shows blank instead of whatever strSex held
            ' before.
            strSex = ""
        End If
        'テキスト部分譲渡
        txtToriatukai.Text = arySinseisyo(idxToriatukai)     '取扱年月
        txtSinryogetu.Text = arySinseisyo(idxSinryogetu)    '診療年月
        txtIryoCode.Text = arySinseisyo(idxIryoCode)      '医療機関コード

        txtJyukyusyaNo.Text = arySinseisyo(idxJyukyusyaNo)   '受給者番号
        ' These four values come from aryBirth rather than the record, which is why BirthPart is
        ' called earlier in this handler.
        txtNengo.Text = aryBirth(idxNengo)      '年号
        txtYear.Text = aryBirth(idxYear)        '年
        cmbMonth.Text = aryBirth(idxMonth)      '月
        cmbDay.Text = aryBirth(idxDay)          '日
        cmbSex.Text = strSex                    '性別
        txtNameKana.Text = arySinseisyo(idxNameKana)      '氏名カナ
        txtNameKanji.Text = arySinseisyo(idxNameKanji)     '氏名漢字

        txtHokensyaNo.Text = arySinseisyo(idxHokensyaNo)    '保険者番号

        txtHihoKigou.Text = arySinseisyo(idxHihoKigou)     '被保険者記号
        txtHihoNo.Text = arySinseisyo(idxHihoNo)        '被保険者番号

        cmbSinryoka.Text = arySinseisyo(idxSinryoka)      '診療科
        cmbNyugai.Text = arySinseisyo(idxNyugai)        '入・外
        cmbHiho.Text = arySinseisyo(idxHiho)          '被
        cmbHonnin.Text = arySinseisyo(idxHonnin)        '本
        cmbCyoki.Text = arySinseisyo(idxCyoki)         '長
        cmbKyufu.Text = arySinseisyo(idxKyufu)         '給付区分

        txtNissu.Text = arySinseisyo(idxNissu)        '日数
        txtTensu.Text = arySinseisyo(idxTensu)        '点数
        txtIchibufutan.Text = arySinseisyo(idxIchibufutan)        '一部負担額

        txtKouhi1HoubetuNo.Text = arySinseisyo(idxKouhi1HoubetuNo)   '公費1負担者番号
        txtKouhi1Nissu.Text = arySinseisyo(idxKouhi1Nissu)     '公費1日数
        txtKouhi1Tensu.Text = arySinseisyo(idxKouhi1Tensu)     '公費1点数
        txtKouhi1Futan.Text = arySinseisyo(idxKouhi1Futan)     '公費1負担額

        txtKouhi2HoubetuNo.Text = arySinseisyo(idxKouhi2HoubetuNo)     '公費2負担者番号
        txtKouhi2Nissu.Text = arySinseisyo(idxKouhi2Nissu)     '公費2日数
        txtKouhi2Tensu.Text = arySinseisyo(idxKouhi2Tensu)     '公費2点数
        txtKouhi2Futan.Text = arySinseisyo(idxKouhi2Futan)     '公費2負担額
        txtSyokuKai.Text = arySinseisyo(idxSyokuKai)        '食事回数
        txtSyokuRyoyo.Text = arySinseisyo(idxSyokuRyoyo)      '食事療養
        txtSyokuFutan.Text = arySinseisyo(idxSyokuFutan)      '食事負担
        txtKouSyoku1Kai.Text = arySinseisyo(idxKouSyoku1Kai)    '公食1回数
        txtKouSyoku1Ryoyo.Text = arySinseisyo(idxKouSyoku1Ryoyo)  '公食1療養
        txtKouSyoku1Futan.Text = arySinseisyo(idxKouSyoku1Futan)  '公食1負担
        txtKouSyoku2Kai.Text = arySinseisyo(idxKouSyoku2Kai)    '公食2回数
        txtKouSyoku2Ryoyo.Text = arySinseisyo(idxKouSyoku2Ryoyo)  '公食2療養
        txtKouSyoku2Futan.Text = arySinseisyo(idxKouSyoku2Futan)  '公食2負担

        ' The institution code and handling month are displayed but locked after loading, so they
        ' cannot be changed on this screen.
        txtIryoCode.Enabled = False
        txtToriatukai.Enabled = False
    End Sub

End Class
