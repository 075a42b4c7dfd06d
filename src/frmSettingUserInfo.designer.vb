<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingUserInfo
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpIryo = New System.Windows.Forms.GroupBox()
        Me.txtIryoAddress = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIryoName = New System.Windows.Forms.TextBox()
        Me.lblIryoName = New System.Windows.Forms.Label()
        Me.txtIryoCode = New System.Windows.Forms.TextBox()
        Me.lblIryoCode = New System.Windows.Forms.Label()
        Me.btnSyusei = New System.Windows.Forms.Button()
        Me.txtPass2 = New System.Windows.Forms.TextBox()
        Me.grpUser = New System.Windows.Forms.GroupBox()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.txtPass1 = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.lblPass1 = New System.Windows.Forms.Label()
        Me.lblPass2 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblIryokikan = New System.Windows.Forms.Label()
        Me.grpIryo.SuspendLayout()
        Me.grpUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpIryo
        '
        Me.grpIryo.Controls.Add(Me.txtIryoAddress)
        Me.grpIryo.Controls.Add(Me.Label1)
        Me.grpIryo.Controls.Add(Me.txtIryoName)
        Me.grpIryo.Controls.Add(Me.lblIryoName)
        Me.grpIryo.Controls.Add(Me.txtIryoCode)
        Me.grpIryo.Controls.Add(Me.lblIryoCode)
        Me.grpIryo.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpIryo.Location = New System.Drawing.Point(61, 295)
        Me.grpIryo.Name = "grpIryo"
        Me.grpIryo.Size = New System.Drawing.Size(675, 189)
        Me.grpIryo.TabIndex = 1
        Me.grpIryo.TabStop = False
        Me.grpIryo.Text = "医療機関情報"
        '
        'txtIryoAddress
        '
        Me.txtIryoAddress.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIryoAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIryoAddress.Location = New System.Drawing.Point(230, 128)
        Me.txtIryoAddress.MaxLength = 20
        Me.txtIryoAddress.Name = "txtIryoAddress"
        Me.txtIryoAddress.Size = New System.Drawing.Size(420, 26)
        Me.txtIryoAddress.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "＊ 医療機関住所"
        '
        'txtIryoName
        '
        Me.txtIryoName.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIryoName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIryoName.Location = New System.Drawing.Point(230, 80)
        Me.txtIryoName.MaxLength = 20
        Me.txtIryoName.Name = "txtIryoName"
        Me.txtIryoName.Size = New System.Drawing.Size(420, 26)
        Me.txtIryoName.TabIndex = 3
        '
        'lblIryoName
        '
        Me.lblIryoName.AutoSize = True
        Me.lblIryoName.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIryoName.Location = New System.Drawing.Point(19, 87)
        Me.lblIryoName.Name = "lblIryoName"
        Me.lblIryoName.Size = New System.Drawing.Size(129, 19)
        Me.lblIryoName.TabIndex = 2
        Me.lblIryoName.Text = "＊ 医療機関名"
        '
        'txtIryoCode
        '
        Me.txtIryoCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtIryoCode.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtIryoCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIryoCode.Location = New System.Drawing.Point(230, 35)
        Me.txtIryoCode.MaxLength = 10
        Me.txtIryoCode.Name = "txtIryoCode"
        Me.txtIryoCode.Size = New System.Drawing.Size(214, 26)
        Me.txtIryoCode.TabIndex = 1
        '
        'lblIryoCode
        '
        Me.lblIryoCode.AutoSize = True
        Me.lblIryoCode.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblIryoCode.Location = New System.Drawing.Point(19, 42)
        Me.lblIryoCode.Name = "lblIryoCode"
        Me.lblIryoCode.Size = New System.Drawing.Size(153, 19)
        Me.lblIryoCode.TabIndex = 0
        Me.lblIryoCode.Text = "＊ 医療機関コード"
        '
        'btnSyusei
        '
        Me.btnSyusei.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSyusei.Location = New System.Drawing.Point(532, 511)
        Me.btnSyusei.Name = "btnSyusei"
        Me.btnSyusei.Size = New System.Drawing.Size(100, 50)
        Me.btnSyusei.TabIndex = 2
        Me.btnSyusei.Text = "修正"
        Me.btnSyusei.UseVisualStyleBackColor = True
        '
        'txtPass2
        '
        Me.txtPass2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPass2.Location = New System.Drawing.Point(230, 128)
        Me.txtPass2.MaxLength = 10
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.Size = New System.Drawing.Size(214, 26)
        Me.txtPass2.TabIndex = 5
        '
        'grpUser
        '
        Me.grpUser.Controls.Add(Me.txtPass2)
        Me.grpUser.Controls.Add(Me.txtUser)
        Me.grpUser.Controls.Add(Me.txtPass1)
        Me.grpUser.Controls.Add(Me.lblUser)
        Me.grpUser.Controls.Add(Me.lblPass1)
        Me.grpUser.Controls.Add(Me.lblPass2)
        Me.grpUser.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpUser.Location = New System.Drawing.Point(61, 79)
        Me.grpUser.Name = "grpUser"
        Me.grpUser.Size = New System.Drawing.Size(491, 183)
        Me.grpUser.TabIndex = 0
        Me.grpUser.TabStop = False
        Me.grpUser.Text = "基本情報"
        '
        'txtUser
        '
        Me.txtUser.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtUser.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUser.Location = New System.Drawing.Point(230, 38)
        Me.txtUser.MaxLength = 10
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(214, 26)
        Me.txtUser.TabIndex = 1
        '
        'txtPass1
        '
        Me.txtPass1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPass1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPass1.Location = New System.Drawing.Point(230, 83)
        Me.txtPass1.MaxLength = 10
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.Size = New System.Drawing.Size(214, 26)
        Me.txtPass1.TabIndex = 3
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUser.Location = New System.Drawing.Point(19, 41)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(115, 19)
        Me.lblUser.TabIndex = 0
        Me.lblUser.Text = "＊ ユーザーID"
        '
        'lblPass1
        '
        Me.lblPass1.AutoSize = True
        Me.lblPass1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPass1.Location = New System.Drawing.Point(19, 86)
        Me.lblPass1.Name = "lblPass1"
        Me.lblPass1.Size = New System.Drawing.Size(109, 19)
        Me.lblPass1.TabIndex = 2
        Me.lblPass1.Text = "＊ パスワード"
        '
        'lblPass2
        '
        Me.lblPass2.AutoSize = True
        Me.lblPass2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPass2.Location = New System.Drawing.Point(19, 131)
        Me.lblPass2.Name = "lblPass2"
        Me.lblPass2.Size = New System.Drawing.Size(186, 19)
        Me.lblPass2.TabIndex = 4
        Me.lblPass2.Text = "＊ パスワード（確認用）"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(650, 511)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblIryokikan
        '
        Me.lblIryokikan.AutoSize = True
        Me.lblIryokikan.Location = New System.Drawing.Point(425, 289)
        Me.lblIryokikan.Name = "lblIryokikan"
        Me.lblIryokikan.Size = New System.Drawing.Size(308, 12)
        Me.lblIryokikan.TabIndex = 15
        Me.lblIryokikan.Text = "医療機関名、医療機関住所は20文字以内で設定してください。"
        '
        'frmSettingUserInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 584)
        Me.Controls.Add(Me.lblIryokikan)
        Me.Controls.Add(Me.grpIryo)
        Me.Controls.Add(Me.btnSyusei)
        Me.Controls.Add(Me.grpUser)
        Me.Controls.Add(Me.btnClose)
        Me.MaximizeBox = False
        Me.Name = "frmSettingUserInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定画面"
        Me.grpIryo.ResumeLayout(False)
        Me.grpIryo.PerformLayout()
        Me.grpUser.ResumeLayout(False)
        Me.grpUser.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpIryo As System.Windows.Forms.GroupBox
    Friend WithEvents txtIryoName As System.Windows.Forms.TextBox
    Friend WithEvents txtIryoCode As System.Windows.Forms.TextBox
    Friend WithEvents lblIryoName As System.Windows.Forms.Label
    Friend WithEvents lblIryoCode As System.Windows.Forms.Label
    Friend WithEvents btnSyusei As System.Windows.Forms.Button
    Friend WithEvents txtPass2 As System.Windows.Forms.TextBox
    Friend WithEvents grpUser As System.Windows.Forms.GroupBox
    Friend WithEvents txtPass1 As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblPass1 As System.Windows.Forms.Label
    Friend WithEvents lblPass2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtIryoAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblIryokikan As System.Windows.Forms.Label
End Class
