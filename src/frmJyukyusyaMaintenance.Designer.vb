<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJyukyusyaMaintenance
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label15 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmbSex = New System.Windows.Forms.ComboBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNengo = New System.Windows.Forms.TextBox
        Me.txtYear = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbDay = New System.Windows.Forms.ComboBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtHihoNo = New System.Windows.Forms.TextBox
        Me.txtHokensyaNo = New System.Windows.Forms.TextBox
        Me.txtHihoKigou = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNameKana = New System.Windows.Forms.TextBox
        Me.txtNameKanji = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtJyukyusyaNo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSyusei = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstErrMsg = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(44, 420)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(99, 15)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "※メッセージ※"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cmbSex)
        Me.Panel1.Location = New System.Drawing.Point(537, 144)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(53, 26)
        Me.Panel1.TabIndex = 3
        '
        'cmbSex
        '
        Me.cmbSex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSex.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.ItemHeight = 19
        Me.cmbSex.Items.AddRange(New Object() {"男", "女"})
        Me.cmbSex.Location = New System.Drawing.Point(-1, -1)
        Me.cmbSex.MaxLength = 1
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(53, 27)
        Me.cmbSex.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.txtNengo)
        Me.Panel6.Controls.Add(Me.txtYear)
        Me.Panel6.Controls.Add(Me.Label10)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.cmbDay)
        Me.Panel6.Controls.Add(Me.cmbMonth)
        Me.Panel6.Location = New System.Drawing.Point(206, 144)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(332, 26)
        Me.Panel6.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, -1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 27)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "年号"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(537, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 43)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "性別"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(206, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(332, 43)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "生年月日（和暦）"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(174, 297)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(362, 28)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "被保険者証"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(46, 297)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(129, 64)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "保険者番号"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHihoNo
        '
        Me.txtHihoNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHihoNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHihoNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHihoNo.Location = New System.Drawing.Point(355, 360)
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
        Me.txtHokensyaNo.Location = New System.Drawing.Point(46, 360)
        Me.txtHokensyaNo.MaxLength = 8
        Me.txtHokensyaNo.Name = "txtHokensyaNo"
        Me.txtHokensyaNo.Size = New System.Drawing.Size(129, 26)
        Me.txtHokensyaNo.TabIndex = 6
        '
        'txtHihoKigou
        '
        Me.txtHihoKigou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHihoKigou.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHihoKigou.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHihoKigou.Location = New System.Drawing.Point(174, 360)
        Me.txtHihoKigou.MaxLength = 10
        Me.txtHihoKigou.Name = "txtHihoKigou"
        Me.txtHihoKigou.Size = New System.Drawing.Size(182, 26)
        Me.txtHihoKigou.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(355, 324)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(181, 37)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "番号"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(174, 324)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(182, 37)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "記号"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameKana
        '
        Me.txtNameKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameKana.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtNameKana.Location = New System.Drawing.Point(45, 240)
        Me.txtNameKana.MaxLength = 20
        Me.txtNameKana.Name = "txtNameKana"
        Me.txtNameKana.Size = New System.Drawing.Size(249, 26)
        Me.txtNameKana.TabIndex = 4
        '
        'txtNameKanji
        '
        Me.txtNameKanji.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameKanji.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKanji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNameKanji.Location = New System.Drawing.Point(293, 240)
        Me.txtNameKanji.MaxLength = 12
        Me.txtNameKanji.Name = "txtNameKanji"
        Me.txtNameKanji.Size = New System.Drawing.Size(257, 26)
        Me.txtNameKanji.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(45, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 43)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "受給資格者氏名（半角ｶﾅ）"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(293, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(257, 43)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "受給資格者氏名（漢字）"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJyukyusyaNo
        '
        Me.txtJyukyusyaNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJyukyusyaNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJyukyusyaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtJyukyusyaNo.Location = New System.Drawing.Point(45, 144)
        Me.txtJyukyusyaNo.MaxLength = 11
        Me.txtJyukyusyaNo.Name = "txtJyukyusyaNo"
        Me.txtJyukyusyaNo.Size = New System.Drawing.Size(162, 26)
        Me.txtJyukyusyaNo.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(45, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 43)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "受給資格者番号"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSyusei
        '
        Me.btnSyusei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSyusei.Location = New System.Drawing.Point(394, 573)
        Me.btnSyusei.Name = "btnSyusei"
        Me.btnSyusei.Size = New System.Drawing.Size(100, 50)
        Me.btnSyusei.TabIndex = 9
        Me.btnSyusei.Text = "修正"
        Me.btnSyusei.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(512, 573)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(127, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(383, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "≪　受給資格者情報修正　≫"
        '
        'lstErrMsg
        '
        Me.lstErrMsg.BackColor = System.Drawing.SystemColors.Window
        Me.lstErrMsg.ForeColor = System.Drawing.Color.Red
        Me.lstErrMsg.FormattingEnabled = True
        Me.lstErrMsg.ItemHeight = 12
        Me.lstErrMsg.Location = New System.Drawing.Point(45, 438)
        Me.lstErrMsg.Name = "lstErrMsg"
        Me.lstErrMsg.Size = New System.Drawing.Size(538, 124)
        Me.lstErrMsg.TabIndex = 42
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(45, 184)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(304, 12)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = """受給資格者氏名""の姓と名の間にはスペースを入れてくだ" & _
            "さい。"
        '
        'frmJyukyusyaMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 633)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lstErrMsg)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtHihoNo)
        Me.Controls.Add(Me.txtHokensyaNo)
        Me.Controls.Add(Me.txtHihoKigou)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNameKana)
        Me.Controls.Add(Me.txtNameKanji)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtJyukyusyaNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnSyusei)
        Me.Controls.Add(Me.btnClose)
        Me.MaximizeBox = False
        Me.Name = "frmJyukyusyaMaintenance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "受給資格者情報修正"
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbDay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtHihoNo As System.Windows.Forms.TextBox
    Friend WithEvents txtHokensyaNo As System.Windows.Forms.TextBox
    Friend WithEvents txtHihoKigou As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNameKana As System.Windows.Forms.TextBox
    Friend WithEvents txtNameKanji As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtJyukyusyaNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSyusei As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstErrMsg As System.Windows.Forms.ListBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNengo As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
