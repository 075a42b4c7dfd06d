Partial Class frmSinseisyoMaintenance
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtIryoCode = New System.Windows.Forms.TextBox
        Me.txtToriatukai = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.txtNameKanji = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSinryogetu = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtJyukyusyaNo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNameKana = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnSyusei = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.txtNengo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbDay = New System.Windows.Forms.ComboBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtHihoNo = New System.Windows.Forms.TextBox
        Me.txtHokensyaNo = New System.Windows.Forms.TextBox
        Me.txtHihoKigou = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmbKyufu = New System.Windows.Forms.ComboBox
        Me.Panel21 = New System.Windows.Forms.Panel
        Me.cmbSinryoka = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel45 = New System.Windows.Forms.Panel
        Me.cmbCyoki = New System.Windows.Forms.ComboBox
        Me.Panel46 = New System.Windows.Forms.Panel
        Me.cmbHiho = New System.Windows.Forms.ComboBox
        Me.Panel30 = New System.Windows.Forms.Panel
        Me.cmbHonnin = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.cmbNyugai = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtIchibufutan = New System.Windows.Forms.TextBox
        Me.txtNissu = New System.Windows.Forms.TextBox
        Me.txtTensu = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtKouhi2Nissu = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtKouhi1Nissu = New System.Windows.Forms.TextBox
        Me.txtKouSyoku2Futan = New System.Windows.Forms.TextBox
        Me.txtKouSyoku2Ryoyo = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtKouSyoku2Kai = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtKouSyoku1Futan = New System.Windows.Forms.TextBox
        Me.txtKouSyoku1Ryoyo = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtKouSyoku1Kai = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtSyokuFutan = New System.Windows.Forms.TextBox
        Me.txtSyokuRyoyo = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtSyokuKai = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtKouhi2Tensu = New System.Windows.Forms.TextBox
        Me.txtKouhi2Futan = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtKouhi1Futan = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtKouhi1Tensu = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lstErrMsg = New System.Windows.Forms.ListBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.btnSyusei1 = New System.Windows.Forms.Button
        Me.btnClose1 = New System.Windows.Forms.Button
        Me.txtKouhi1HoubetuNo = New System.Windows.Forms.TextBox
        Me.txtKouhi2HoubetuNo = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel45.SuspendLayout()
        Me.Panel46.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIryoCode
        '
        Me.txtIryoCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIryoCode.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIryoCode.Location = New System.Drawing.Point(879, 52)
        Me.txtIryoCode.MaxLength = 10
        Me.txtIryoCode.Name = "txtIryoCode"
        Me.txtIryoCode.Size = New System.Drawing.Size(105, 23)
        Me.txtIryoCode.TabIndex = 37
        '
        'txtToriatukai
        '
        Me.txtToriatukai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtToriatukai.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtToriatukai.Location = New System.Drawing.Point(879, 15)
        Me.txtToriatukai.MaxLength = 5
        Me.txtToriatukai.Name = "txtToriatukai"
        Me.txtToriatukai.Size = New System.Drawing.Size(105, 23)
        Me.txtToriatukai.TabIndex = 36
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbSex)
        Me.Panel1.Location = New System.Drawing.Point(831, 146)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(61, 26)
        Me.Panel1.TabIndex = 5
        '
        'cmbSex
        '
        Me.cmbSex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSex.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.ItemHeight = 19
        Me.cmbSex.Items.AddRange(New Object() {"男", "女"})
        Me.cmbSex.Location = New System.Drawing.Point(-1, -2)
        Me.cmbSex.MaxLength = 1
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(61, 27)
        Me.cmbSex.TabIndex = 0
        '
        'txtNameKanji
        '
        Me.txtNameKanji.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameKanji.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKanji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNameKanji.Location = New System.Drawing.Point(576, 146)
        Me.txtNameKanji.MaxLength = 12
        Me.txtNameKanji.Name = "txtNameKanji"
        Me.txtNameKanji.Size = New System.Drawing.Size(257, 26)
        Me.txtNameKanji.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(328, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 43)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "受給資格者氏名（半角ｶﾅ）※"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSinryogetu
        '
        Me.txtSinryogetu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSinryogetu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSinryogetu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSinryogetu.Location = New System.Drawing.Point(72, 146)
        Me.txtSinryogetu.MaxLength = 5
        Me.txtSinryogetu.Name = "txtSinryogetu"
        Me.txtSinryogetu.Size = New System.Drawing.Size(96, 26)
        Me.txtSinryogetu.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(576, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 43)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "受給資格者氏名（漢字）※"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJyukyusyaNo
        '
        Me.txtJyukyusyaNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJyukyusyaNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJyukyusyaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJyukyusyaNo.Location = New System.Drawing.Point(167, 146)
        Me.txtJyukyusyaNo.MaxLength = 11
        Me.txtJyukyusyaNo.Name = "txtJyukyusyaNo"
        Me.txtJyukyusyaNo.Size = New System.Drawing.Size(162, 26)
        Me.txtJyukyusyaNo.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(72, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 43)
        Me.Label6.TabIndex = 168
        Me.Label6.Text = "診療年月※"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(167, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 43)
        Me.Label8.TabIndex = 156
        Me.Label8.Text = "受給資格者番号※"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(831, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 43)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "性別"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameKana
        '
        Me.txtNameKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameKana.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtNameKana.Location = New System.Drawing.Point(328, 146)
        Me.txtNameKana.MaxLength = 20
        Me.txtNameKana.Name = "txtNameKana"
        Me.txtNameKana.Size = New System.Drawing.Size(249, 26)
        Me.txtNameKana.TabIndex = 3
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Red
        Me.Label52.Location = New System.Drawing.Point(71, 80)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(128, 15)
        Me.Label52.TabIndex = 186
        Me.Label52.Text = "※は必須項目です"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(755, 18)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(118, 16)
        Me.Label50.TabIndex = 184
        Me.Label50.Text = "取　扱　年　月 ："
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(911, 762)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 166
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(752, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(121, 16)
        Me.Label28.TabIndex = 181
        Me.Label28.Text = "医療機関コード ："
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(268, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(383, 37)
        Me.Label19.TabIndex = 170
        Me.Label19.Text = "≪ 申請書情報修正 ≫"
        '
        'btnSyusei
        '
        Me.btnSyusei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSyusei.Location = New System.Drawing.Point(793, 762)
        Me.btnSyusei.Name = "btnSyusei"
        Me.btnSyusei.Size = New System.Drawing.Size(100, 50)
        Me.btnSyusei.TabIndex = 165
        Me.btnSyusei.Text = "修正"
        Me.btnSyusei.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.txtNengo)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.Label48)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.cmbDay)
        Me.Panel6.Controls.Add(Me.txtYear)
        Me.Panel6.Controls.Add(Me.cmbMonth)
        Me.Panel6.Location = New System.Drawing.Point(554, 246)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(332, 26)
        Me.Panel6.TabIndex = 9
        '
        'txtNengo
        '
        Me.txtNengo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNengo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNengo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNengo.Location = New System.Drawing.Point(46, -1)
        Me.txtNengo.MaxLength = 1
        Me.txtNengo.Name = "txtNengo"
        Me.txtNengo.Size = New System.Drawing.Size(29, 26)
        Me.txtNengo.TabIndex = 1
        Me.txtNengo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(215, -1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 27)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(0, -1)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(46, 27)
        Me.Label48.TabIndex = 288
        Me.Label48.Text = "年号"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(128, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 27)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "年"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(300, -2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 27)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbDay
        '
        Me.cmbDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDay.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDay.FormattingEnabled = True
        Me.cmbDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbDay.ItemHeight = 19
        Me.cmbDay.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmbDay.Location = New System.Drawing.Point(243, -2)
        Me.cmbDay.MaxDropDownItems = 10
        Me.cmbDay.MaxLength = 2
        Me.cmbDay.Name = "cmbDay"
        Me.cmbDay.Size = New System.Drawing.Size(52, 27)
        Me.cmbDay.TabIndex = 4
        '
        'txtYear
        '
        Me.txtYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYear.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtYear.Location = New System.Drawing.Point(83, -1)
        Me.txtYear.MaxLength = 2
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(41, 26)
        Me.txtYear.TabIndex = 2
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMonth
        '
        Me.cmbMonth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbMonth.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbMonth.ItemHeight = 19
        Me.cmbMonth.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cmbMonth.Location = New System.Drawing.Point(158, -2)
        Me.cmbMonth.MaxDropDownItems = 12
        Me.cmbMonth.MaxLength = 2
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(52, 27)
        Me.cmbMonth.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(554, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(332, 64)
        Me.Label1.TabIndex = 218
        Me.Label1.Text = "生年月日（和暦）※"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(193, 183)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(362, 28)
        Me.Label9.TabIndex = 221
        Me.Label9.Text = "被保険者証※"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(72, 183)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 64)
        Me.Label13.TabIndex = 219
        Me.Label13.Text = "保険者番号※"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHihoNo
        '
        Me.txtHihoNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHihoNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHihoNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHihoNo.Location = New System.Drawing.Point(374, 246)
        Me.txtHihoNo.MaxLength = 15
        Me.txtHihoNo.Name = "txtHihoNo"
        Me.txtHihoNo.Size = New System.Drawing.Size(181, 26)
        Me.txtHihoNo.TabIndex = 8
        '
        'txtHokensyaNo
        '
        Me.txtHokensyaNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHokensyaNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHokensyaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHokensyaNo.Location = New System.Drawing.Point(72, 246)
        Me.txtHokensyaNo.MaxLength = 8
        Me.txtHokensyaNo.Name = "txtHokensyaNo"
        Me.txtHokensyaNo.Size = New System.Drawing.Size(122, 26)
        Me.txtHokensyaNo.TabIndex = 6
        '
        'txtHihoKigou
        '
        Me.txtHihoKigou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHihoKigou.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHihoKigou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHihoKigou.Location = New System.Drawing.Point(193, 246)
        Me.txtHihoKigou.MaxLength = 10
        Me.txtHihoKigou.Name = "txtHihoKigou"
        Me.txtHihoKigou.Size = New System.Drawing.Size(182, 26)
        Me.txtHihoKigou.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(374, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(181, 37)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "番号"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(193, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(182, 37)
        Me.Label7.TabIndex = 220
        Me.Label7.Text = "記号"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmbKyufu)
        Me.Panel2.Location = New System.Drawing.Point(72, 344)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(66, 26)
        Me.Panel2.TabIndex = 10
        '
        'cmbKyufu
        '
        Me.cmbKyufu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbKyufu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbKyufu.FormattingEnabled = True
        Me.cmbKyufu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKyufu.ItemHeight = 19
        Me.cmbKyufu.Items.AddRange(New Object() {"07", "08", "09"})
        Me.cmbKyufu.Location = New System.Drawing.Point(-1, -1)
        Me.cmbKyufu.MaxLength = 2
        Me.cmbKyufu.Name = "cmbKyufu"
        Me.cmbKyufu.Size = New System.Drawing.Size(66, 27)
        Me.cmbKyufu.TabIndex = 0
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.cmbSinryoka)
        Me.Panel21.Location = New System.Drawing.Point(301, 344)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(62, 26)
        Me.Panel21.TabIndex = 15
        '
        'cmbSinryoka
        '
        Me.cmbSinryoka.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSinryoka.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSinryoka.FormattingEnabled = True
        Me.cmbSinryoka.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbSinryoka.ItemHeight = 19
        Me.cmbSinryoka.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "33", "34", "35", "36", "50", "51", "52", "53", "60", "61", "62", "63", "71", "72", "73"})
        Me.cmbSinryoka.Location = New System.Drawing.Point(-1, -2)
        Me.cmbSinryoka.MaxLength = 2
        Me.cmbSinryoka.Name = "cmbSinryoka"
        Me.cmbSinryoka.Size = New System.Drawing.Size(62, 27)
        Me.cmbSinryoka.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(301, 283)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 62)
        Me.Label14.TabIndex = 240
        Me.Label14.Text = "診療科" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コード"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel45
        '
        Me.Panel45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel45.Controls.Add(Me.cmbCyoki)
        Me.Panel45.Location = New System.Drawing.Point(260, 344)
        Me.Panel45.Name = "Panel45"
        Me.Panel45.Size = New System.Drawing.Size(42, 26)
        Me.Panel45.TabIndex = 14
        '
        'cmbCyoki
        '
        Me.cmbCyoki.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCyoki.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbCyoki.FormattingEnabled = True
        Me.cmbCyoki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbCyoki.ItemHeight = 19
        Me.cmbCyoki.Items.AddRange(New Object() {"0", "1"})
        Me.cmbCyoki.Location = New System.Drawing.Point(-1, -1)
        Me.cmbCyoki.MaxLength = 1
        Me.cmbCyoki.Name = "cmbCyoki"
        Me.cmbCyoki.Size = New System.Drawing.Size(42, 27)
        Me.cmbCyoki.TabIndex = 1
        '
        'Panel46
        '
        Me.Panel46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel46.Controls.Add(Me.cmbHiho)
        Me.Panel46.Location = New System.Drawing.Point(178, 344)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(42, 26)
        Me.Panel46.TabIndex = 12
        '
        'cmbHiho
        '
        Me.cmbHiho.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHiho.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHiho.FormattingEnabled = True
        Me.cmbHiho.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbHiho.ItemHeight = 19
        Me.cmbHiho.Items.AddRange(New Object() {"1", "2"})
        Me.cmbHiho.Location = New System.Drawing.Point(0, -1)
        Me.cmbHiho.MaxLength = 1
        Me.cmbHiho.Name = "cmbHiho"
        Me.cmbHiho.Size = New System.Drawing.Size(42, 27)
        Me.cmbHiho.TabIndex = 1
        '
        'Panel30
        '
        Me.Panel30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel30.Controls.Add(Me.cmbHonnin)
        Me.Panel30.Location = New System.Drawing.Point(219, 344)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(42, 26)
        Me.Panel30.TabIndex = 13
        '
        'cmbHonnin
        '
        Me.cmbHonnin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHonnin.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHonnin.FormattingEnabled = True
        Me.cmbHonnin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbHonnin.ItemHeight = 19
        Me.cmbHonnin.Items.AddRange(New Object() {"1", "2"})
        Me.cmbHonnin.Location = New System.Drawing.Point(-1, -1)
        Me.cmbHonnin.MaxDropDownItems = 10
        Me.cmbHonnin.MaxLength = 1
        Me.cmbHonnin.Name = "cmbHonnin"
        Me.cmbHonnin.Size = New System.Drawing.Size(42, 27)
        Me.cmbHonnin.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(219, 304)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 41)
        Me.Label25.TabIndex = 236
        Me.Label25.Text = "本家"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.cmbNyugai)
        Me.Panel23.Location = New System.Drawing.Point(137, 344)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(42, 26)
        Me.Panel23.TabIndex = 11
        '
        'cmbNyugai
        '
        Me.cmbNyugai.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbNyugai.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbNyugai.FormattingEnabled = True
        Me.cmbNyugai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNyugai.ItemHeight = 19
        Me.cmbNyugai.Items.AddRange(New Object() {"1", "2"})
        Me.cmbNyugai.Location = New System.Drawing.Point(-1, -1)
        Me.cmbNyugai.MaxLength = 1
        Me.cmbNyugai.Name = "cmbNyugai"
        Me.cmbNyugai.Size = New System.Drawing.Size(42, 27)
        Me.cmbNyugai.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(178, 304)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 41)
        Me.Label18.TabIndex = 233
        Me.Label18.Text = "被保"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(260, 304)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 41)
        Me.Label27.TabIndex = 232
        Me.Label27.Text = "長期"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(137, 304)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 41)
        Me.Label15.TabIndex = 237
        Me.Label15.Text = "入外"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(544, 283)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(121, 62)
        Me.Label31.TabIndex = 234
        Me.Label31.Text = "一部負担金※"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(72, 283)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 62)
        Me.Label17.TabIndex = 235
        Me.Label17.Text = "給付※" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "割合"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIchibufutan
        '
        Me.txtIchibufutan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIchibufutan.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIchibufutan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIchibufutan.Location = New System.Drawing.Point(544, 344)
        Me.txtIchibufutan.MaxLength = 8
        Me.txtIchibufutan.Name = "txtIchibufutan"
        Me.txtIchibufutan.Size = New System.Drawing.Size(121, 26)
        Me.txtIchibufutan.TabIndex = 18
        Me.txtIchibufutan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNissu
        '
        Me.txtNissu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNissu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNissu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNissu.Location = New System.Drawing.Point(362, 344)
        Me.txtNissu.MaxLength = 2
        Me.txtNissu.Name = "txtNissu"
        Me.txtNissu.Size = New System.Drawing.Size(63, 26)
        Me.txtNissu.TabIndex = 16
        Me.txtNissu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTensu
        '
        Me.txtTensu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTensu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTensu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTensu.Location = New System.Drawing.Point(424, 344)
        Me.txtTensu.MaxLength = 8
        Me.txtTensu.Name = "txtTensu"
        Me.txtTensu.Size = New System.Drawing.Size(121, 26)
        Me.txtTensu.TabIndex = 17
        Me.txtTensu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(362, 283)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 62)
        Me.Label29.TabIndex = 231
        Me.Label29.Text = "日数※"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(424, 283)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(121, 62)
        Me.Label32.TabIndex = 238
        Me.Label32.Text = "点数※"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(137, 283)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(165, 22)
        Me.Label26.TabIndex = 239
        Me.Label26.Text = "区分"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(513, 417)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 38)
        Me.Label24.TabIndex = 280
        Me.Label24.Text = "日数"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouhi2Nissu
        '
        Me.txtKouhi2Nissu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi2Nissu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi2Nissu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi2Nissu.Location = New System.Drawing.Point(513, 454)
        Me.txtKouhi2Nissu.MaxLength = 2
        Me.txtKouhi2Nissu.Name = "txtKouhi2Nissu"
        Me.txtKouhi2Nissu.Size = New System.Drawing.Size(63, 26)
        Me.txtKouhi2Nissu.TabIndex = 24
        Me.txtKouhi2Nissu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(148, 417)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 38)
        Me.Label22.TabIndex = 279
        Me.Label22.Text = "日数"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouhi1Nissu
        '
        Me.txtKouhi1Nissu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi1Nissu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi1Nissu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi1Nissu.Location = New System.Drawing.Point(148, 454)
        Me.txtKouhi1Nissu.MaxLength = 2
        Me.txtKouhi1Nissu.Name = "txtKouhi1Nissu"
        Me.txtKouhi1Nissu.Size = New System.Drawing.Size(63, 26)
        Me.txtKouhi1Nissu.TabIndex = 20
        Me.txtKouhi1Nissu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKouSyoku2Futan
        '
        Me.txtKouSyoku2Futan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouSyoku2Futan.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouSyoku2Futan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouSyoku2Futan.Location = New System.Drawing.Point(793, 562)
        Me.txtKouSyoku2Futan.MaxLength = 6
        Me.txtKouSyoku2Futan.Name = "txtKouSyoku2Futan"
        Me.txtKouSyoku2Futan.Size = New System.Drawing.Size(108, 26)
        Me.txtKouSyoku2Futan.TabIndex = 35
        Me.txtKouSyoku2Futan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKouSyoku2Ryoyo
        '
        Me.txtKouSyoku2Ryoyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouSyoku2Ryoyo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouSyoku2Ryoyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouSyoku2Ryoyo.Location = New System.Drawing.Point(686, 562)
        Me.txtKouSyoku2Ryoyo.MaxLength = 6
        Me.txtKouSyoku2Ryoyo.Name = "txtKouSyoku2Ryoyo"
        Me.txtKouSyoku2Ryoyo.Size = New System.Drawing.Size(108, 26)
        Me.txtKouSyoku2Ryoyo.TabIndex = 34
        Me.txtKouSyoku2Ryoyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.Location = New System.Drawing.Point(793, 522)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(108, 41)
        Me.Label45.TabIndex = 268
        Me.Label45.Text = "標準負担額"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouSyoku2Kai
        '
        Me.txtKouSyoku2Kai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouSyoku2Kai.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouSyoku2Kai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouSyoku2Kai.Location = New System.Drawing.Point(624, 562)
        Me.txtKouSyoku2Kai.MaxLength = 2
        Me.txtKouSyoku2Kai.Name = "txtKouSyoku2Kai"
        Me.txtKouSyoku2Kai.Size = New System.Drawing.Size(63, 26)
        Me.txtKouSyoku2Kai.TabIndex = 33
        Me.txtKouSyoku2Kai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.Location = New System.Drawing.Point(686, 522)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(108, 41)
        Me.Label47.TabIndex = 274
        Me.Label47.Text = "療養費"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(624, 494)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(277, 29)
        Me.Label44.TabIndex = 270
        Me.Label44.Text = "第二公費分食事（生活）療養費"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(624, 522)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(63, 41)
        Me.Label46.TabIndex = 271
        Me.Label46.Text = "回数"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouSyoku1Futan
        '
        Me.txtKouSyoku1Futan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouSyoku1Futan.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouSyoku1Futan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouSyoku1Futan.Location = New System.Drawing.Point(517, 562)
        Me.txtKouSyoku1Futan.MaxLength = 6
        Me.txtKouSyoku1Futan.Name = "txtKouSyoku1Futan"
        Me.txtKouSyoku1Futan.Size = New System.Drawing.Size(108, 26)
        Me.txtKouSyoku1Futan.TabIndex = 32
        Me.txtKouSyoku1Futan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKouSyoku1Ryoyo
        '
        Me.txtKouSyoku1Ryoyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouSyoku1Ryoyo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouSyoku1Ryoyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouSyoku1Ryoyo.Location = New System.Drawing.Point(410, 562)
        Me.txtKouSyoku1Ryoyo.MaxLength = 6
        Me.txtKouSyoku1Ryoyo.Name = "txtKouSyoku1Ryoyo"
        Me.txtKouSyoku1Ryoyo.Size = New System.Drawing.Size(108, 26)
        Me.txtKouSyoku1Ryoyo.TabIndex = 31
        Me.txtKouSyoku1Ryoyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(517, 522)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(108, 41)
        Me.Label41.TabIndex = 276
        Me.Label41.Text = "標準負担額"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouSyoku1Kai
        '
        Me.txtKouSyoku1Kai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouSyoku1Kai.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouSyoku1Kai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouSyoku1Kai.Location = New System.Drawing.Point(348, 562)
        Me.txtKouSyoku1Kai.MaxLength = 2
        Me.txtKouSyoku1Kai.Name = "txtKouSyoku1Kai"
        Me.txtKouSyoku1Kai.Size = New System.Drawing.Size(63, 26)
        Me.txtKouSyoku1Kai.TabIndex = 30
        Me.txtKouSyoku1Kai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(410, 522)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(108, 41)
        Me.Label43.TabIndex = 260
        Me.Label43.Text = "療養費"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(348, 494)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(277, 29)
        Me.Label40.TabIndex = 265
        Me.Label40.Text = "第一公費分食事（生活）療養費"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(348, 522)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(63, 41)
        Me.Label42.TabIndex = 275
        Me.Label42.Text = "回数"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(72, 494)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(277, 29)
        Me.Label39.TabIndex = 263
        Me.Label39.Text = "食事（生活）療養費"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSyokuFutan
        '
        Me.txtSyokuFutan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSyokuFutan.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyokuFutan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSyokuFutan.Location = New System.Drawing.Point(241, 562)
        Me.txtSyokuFutan.MaxLength = 6
        Me.txtSyokuFutan.Name = "txtSyokuFutan"
        Me.txtSyokuFutan.Size = New System.Drawing.Size(108, 26)
        Me.txtSyokuFutan.TabIndex = 29
        Me.txtSyokuFutan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSyokuRyoyo
        '
        Me.txtSyokuRyoyo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSyokuRyoyo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyokuRyoyo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSyokuRyoyo.Location = New System.Drawing.Point(134, 562)
        Me.txtSyokuRyoyo.MaxLength = 6
        Me.txtSyokuRyoyo.Name = "txtSyokuRyoyo"
        Me.txtSyokuRyoyo.Size = New System.Drawing.Size(108, 26)
        Me.txtSyokuRyoyo.TabIndex = 28
        Me.txtSyokuRyoyo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(241, 522)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 41)
        Me.Label36.TabIndex = 264
        Me.Label36.Text = "標準負担額"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSyokuKai
        '
        Me.txtSyokuKai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSyokuKai.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSyokuKai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSyokuKai.Location = New System.Drawing.Point(72, 562)
        Me.txtSyokuKai.MaxLength = 2
        Me.txtSyokuKai.Name = "txtSyokuKai"
        Me.txtSyokuKai.Size = New System.Drawing.Size(63, 26)
        Me.txtSyokuKai.TabIndex = 27
        Me.txtSyokuKai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(134, 522)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(108, 41)
        Me.Label38.TabIndex = 273
        Me.Label38.Text = "療養費"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(695, 417)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(108, 38)
        Me.Label35.TabIndex = 278
        Me.Label35.Text = "患者負担額"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(72, 522)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 41)
        Me.Label37.TabIndex = 266
        Me.Label37.Text = "回数"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(575, 417)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(121, 38)
        Me.Label33.TabIndex = 277
        Me.Label33.Text = "点数"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(437, 417)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 38)
        Me.Label30.TabIndex = 259
        Me.Label30.Text = "法別番号"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouhi2Tensu
        '
        Me.txtKouhi2Tensu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi2Tensu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi2Tensu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi2Tensu.Location = New System.Drawing.Point(575, 454)
        Me.txtKouhi2Tensu.MaxLength = 8
        Me.txtKouhi2Tensu.Name = "txtKouhi2Tensu"
        Me.txtKouhi2Tensu.Size = New System.Drawing.Size(121, 26)
        Me.txtKouhi2Tensu.TabIndex = 25
        Me.txtKouhi2Tensu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKouhi2Futan
        '
        Me.txtKouhi2Futan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi2Futan.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi2Futan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi2Futan.Location = New System.Drawing.Point(695, 454)
        Me.txtKouhi2Futan.MaxLength = 6
        Me.txtKouhi2Futan.Name = "txtKouhi2Futan"
        Me.txtKouhi2Futan.Size = New System.Drawing.Size(108, 26)
        Me.txtKouhi2Futan.TabIndex = 26
        Me.txtKouhi2Futan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(437, 389)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(366, 29)
        Me.Label34.TabIndex = 262
        Me.Label34.Text = "第二公費負担医療"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouhi1Futan
        '
        Me.txtKouhi1Futan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi1Futan.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi1Futan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi1Futan.Location = New System.Drawing.Point(330, 454)
        Me.txtKouhi1Futan.MaxLength = 6
        Me.txtKouhi1Futan.Name = "txtKouhi1Futan"
        Me.txtKouhi1Futan.Size = New System.Drawing.Size(108, 26)
        Me.txtKouhi1Futan.TabIndex = 22
        Me.txtKouhi1Futan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(210, 417)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(121, 38)
        Me.Label23.TabIndex = 261
        Me.Label23.Text = "点数"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(330, 417)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 38)
        Me.Label16.TabIndex = 272
        Me.Label16.Text = "患者負担額"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKouhi1Tensu
        '
        Me.txtKouhi1Tensu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi1Tensu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi1Tensu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi1Tensu.Location = New System.Drawing.Point(210, 454)
        Me.txtKouhi1Tensu.MaxLength = 8
        Me.txtKouhi1Tensu.Name = "txtKouhi1Tensu"
        Me.txtKouhi1Tensu.Size = New System.Drawing.Size(121, 26)
        Me.txtKouhi1Tensu.TabIndex = 21
        Me.txtKouhi1Tensu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(72, 389)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(366, 29)
        Me.Label21.TabIndex = 269
        Me.Label21.Text = "第一公費負担医療"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(72, 417)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 39)
        Me.Label20.TabIndex = 267
        Me.Label20.Text = "法別番号"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstErrMsg
        '
        Me.lstErrMsg.BackColor = System.Drawing.SystemColors.Window
        Me.lstErrMsg.ForeColor = System.Drawing.Color.Red
        Me.lstErrMsg.FormattingEnabled = True
        Me.lstErrMsg.ItemHeight = 12
        Me.lstErrMsg.Location = New System.Drawing.Point(72, 619)
        Me.lstErrMsg.Name = "lstErrMsg"
        Me.lstErrMsg.Size = New System.Drawing.Size(687, 100)
        Me.lstErrMsg.TabIndex = 284
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(74, 598)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(99, 15)
        Me.Label49.TabIndex = 283
        Me.Label49.Text = "※メッセージ※"
        '
        'btnSyusei1
        '
        Me.btnSyusei1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSyusei1.Location = New System.Drawing.Point(793, 663)
        Me.btnSyusei1.Name = "btnSyusei1"
        Me.btnSyusei1.Size = New System.Drawing.Size(100, 50)
        Me.btnSyusei1.TabIndex = 38
        Me.btnSyusei1.Text = "修正"
        Me.btnSyusei1.UseVisualStyleBackColor = True
        '
        'btnClose1
        '
        Me.btnClose1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose1.Location = New System.Drawing.Point(911, 663)
        Me.btnClose1.Name = "btnClose1"
        Me.btnClose1.Size = New System.Drawing.Size(100, 50)
        Me.btnClose1.TabIndex = 39
        Me.btnClose1.Text = "閉じる"
        Me.btnClose1.UseVisualStyleBackColor = True
        '
        'txtKouhi1HoubetuNo
        '
        Me.txtKouhi1HoubetuNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi1HoubetuNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi1HoubetuNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi1HoubetuNo.Location = New System.Drawing.Point(72, 454)
        Me.txtKouhi1HoubetuNo.MaxLength = 2
        Me.txtKouhi1HoubetuNo.Name = "txtKouhi1HoubetuNo"
        Me.txtKouhi1HoubetuNo.Size = New System.Drawing.Size(77, 26)
        Me.txtKouhi1HoubetuNo.TabIndex = 19
        Me.txtKouhi1HoubetuNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKouhi2HoubetuNo
        '
        Me.txtKouhi2HoubetuNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKouhi2HoubetuNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKouhi2HoubetuNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKouhi2HoubetuNo.Location = New System.Drawing.Point(437, 454)
        Me.txtKouhi2HoubetuNo.MaxLength = 2
        Me.txtKouhi2HoubetuNo.Name = "txtKouhi2HoubetuNo"
        Me.txtKouhi2HoubetuNo.Size = New System.Drawing.Size(77, 26)
        Me.txtKouhi2HoubetuNo.TabIndex = 23
        Me.txtKouhi2HoubetuNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(332, 91)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(304, 12)
        Me.Label51.TabIndex = 287
        Me.Label51.Text = """受給資格者氏名""の姓と名の間にはスペースを入れてください。"
        '
        'frmSinseisyoMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1027, 738)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.txtKouhi2HoubetuNo)
        Me.Controls.Add(Me.txtKouhi1HoubetuNo)
        Me.Controls.Add(Me.lstErrMsg)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.btnSyusei1)
        Me.Controls.Add(Me.btnClose1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtKouhi2Nissu)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtKouhi1Nissu)
        Me.Controls.Add(Me.txtKouSyoku2Futan)
        Me.Controls.Add(Me.txtKouSyoku2Ryoyo)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtKouSyoku2Kai)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtKouSyoku1Futan)
        Me.Controls.Add(Me.txtKouSyoku1Ryoyo)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtKouSyoku1Kai)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtSyokuFutan)
        Me.Controls.Add(Me.txtSyokuRyoyo)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtSyokuKai)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtKouhi2Tensu)
        Me.Controls.Add(Me.txtKouhi2Futan)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtKouhi1Futan)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtKouhi1Tensu)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel45)
        Me.Controls.Add(Me.Panel46)
        Me.Controls.Add(Me.Panel30)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtIchibufutan)
        Me.Controls.Add(Me.txtNissu)
        Me.Controls.Add(Me.txtTensu)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtHihoNo)
        Me.Controls.Add(Me.txtHokensyaNo)
        Me.Controls.Add(Me.txtHihoKigou)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtIryoCode)
        Me.Controls.Add(Me.txtToriatukai)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtNameKanji)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSinryogetu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtJyukyusyaNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtNameKana)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btnSyusei)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSinseisyoMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "医療費助成申請書修正"
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel45.ResumeLayout(False)
        Me.Panel46.ResumeLayout(False)
        Me.Panel30.ResumeLayout(False)
        Me.Panel23.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
