<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenu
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
        Me.btnSinseisyoDataOut = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnSetting = New System.Windows.Forms.Button
        Me.lblToriYM = New System.Windows.Forms.Label
        Me.grpKokuhoren = New System.Windows.Forms.GroupBox
        Me.grpSinseisyo = New System.Windows.Forms.GroupBox
        Me.grpJyukyusya = New System.Windows.Forms.GroupBox
        Me.btnSinseisyoEntry = New System.Windows.Forms.Button
        Me.btnSinseisyoSearch = New System.Windows.Forms.Button
        Me.btnJyukyusyaEntry = New System.Windows.Forms.Button
        Me.btnJyukyusyaSearch = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSinseisyoDataOut
        '
        Me.btnSinseisyoDataOut.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSinseisyoDataOut.Location = New System.Drawing.Point(43, 274)
        Me.btnSinseisyoDataOut.Name = "btnSinseisyoDataOut"
        Me.btnSinseisyoDataOut.Size = New System.Drawing.Size(200, 50)
        Me.btnSinseisyoDataOut.TabIndex = 5
        Me.btnSinseisyoDataOut.Text = "国保連提出データ出力"
        Me.btnSinseisyoDataOut.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(280, 369)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(200, 50)
        Me.btnEnd.TabIndex = 8
        Me.btnEnd.Text = "終了"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'btnSetting
        '
        Me.btnSetting.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSetting.Location = New System.Drawing.Point(42, 369)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(200, 50)
        Me.btnSetting.TabIndex = 7
        Me.btnSetting.Text = "各種機能"
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'lblToriYM
        '
        Me.lblToriYM.AutoSize = True
        Me.lblToriYM.Font = New System.Drawing.Font("MS UI Gothic", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblToriYM.Location = New System.Drawing.Point(326, 25)
        Me.lblToriYM.Name = "lblToriYM"
        Me.lblToriYM.Size = New System.Drawing.Size(192, 22)
        Me.lblToriYM.TabIndex = 0
        Me.lblToriYM.Text = "取扱年月：GYYMM"
        '
        'grpKokuhoren
        '
        Me.grpKokuhoren.Location = New System.Drawing.Point(22, 255)
        Me.grpKokuhoren.Name = "grpKokuhoren"
        Me.grpKokuhoren.Size = New System.Drawing.Size(236, 80)
        Me.grpKokuhoren.TabIndex = 82
        Me.grpKokuhoren.TabStop = False
        Me.grpKokuhoren.Text = "国保連合会提出"
        '
        'grpSinseisyo
        '
        Me.grpSinseisyo.Location = New System.Drawing.Point(22, 160)
        Me.grpSinseisyo.Name = "grpSinseisyo"
        Me.grpSinseisyo.Size = New System.Drawing.Size(480, 80)
        Me.grpSinseisyo.TabIndex = 81
        Me.grpSinseisyo.TabStop = False
        Me.grpSinseisyo.Text = "申請書情報"
        '
        'grpJyukyusya
        '
        Me.grpJyukyusya.Location = New System.Drawing.Point(22, 69)
        Me.grpJyukyusya.Name = "grpJyukyusya"
        Me.grpJyukyusya.Size = New System.Drawing.Size(480, 80)
        Me.grpJyukyusya.TabIndex = 80
        Me.grpJyukyusya.TabStop = False
        Me.grpJyukyusya.Text = "受給者情報"
        '
        'btnSinseisyoEntry
        '
        Me.btnSinseisyoEntry.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSinseisyoEntry.Location = New System.Drawing.Point(43, 175)
        Me.btnSinseisyoEntry.Name = "btnSinseisyoEntry"
        Me.btnSinseisyoEntry.Size = New System.Drawing.Size(200, 50)
        Me.btnSinseisyoEntry.TabIndex = 3
        Me.btnSinseisyoEntry.Text = "申請書情報登録"
        Me.btnSinseisyoEntry.UseVisualStyleBackColor = True
        '
        'btnSinseisyoSearch
        '
        Me.btnSinseisyoSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSinseisyoSearch.Location = New System.Drawing.Point(280, 175)
        Me.btnSinseisyoSearch.Name = "btnSinseisyoSearch"
        Me.btnSinseisyoSearch.Size = New System.Drawing.Size(200, 50)
        Me.btnSinseisyoSearch.TabIndex = 4
        Me.btnSinseisyoSearch.Text = "申請書情報検索・修正"
        Me.btnSinseisyoSearch.UseVisualStyleBackColor = True
        '
        'btnJyukyusyaEntry
        '
        Me.btnJyukyusyaEntry.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnJyukyusyaEntry.Location = New System.Drawing.Point(42, 88)
        Me.btnJyukyusyaEntry.Name = "btnJyukyusyaEntry"
        Me.btnJyukyusyaEntry.Size = New System.Drawing.Size(200, 50)
        Me.btnJyukyusyaEntry.TabIndex = 1
        Me.btnJyukyusyaEntry.Text = "受給資格者登録"
        Me.btnJyukyusyaEntry.UseVisualStyleBackColor = True
        '
        'btnJyukyusyaSearch
        '
        Me.btnJyukyusyaSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnJyukyusyaSearch.Location = New System.Drawing.Point(280, 88)
        Me.btnJyukyusyaSearch.Name = "btnJyukyusyaSearch"
        Me.btnJyukyusyaSearch.Size = New System.Drawing.Size(200, 50)
        Me.btnJyukyusyaSearch.TabIndex = 2
        Me.btnJyukyusyaSearch.Text = "受給資格者検索・修正"
        Me.btnJyukyusyaSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(270, 292)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 30)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "※国保連合会へ提出する際は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   暗号化を必ず行ってください。"
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 454)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblToriYM)
        Me.Controls.Add(Me.btnSinseisyoSearch)
        Me.Controls.Add(Me.btnJyukyusyaSearch)
        Me.Controls.Add(Me.btnSinseisyoDataOut)
        Me.Controls.Add(Me.btnJyukyusyaEntry)
        Me.Controls.Add(Me.btnSinseisyoEntry)
        Me.Controls.Add(Me.grpJyukyusya)
        Me.Controls.Add(Me.grpKokuhoren)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnSetting)
        Me.Controls.Add(Me.grpSinseisyo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メインメニュー"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSinseisyoDataOut As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents lblToriYM As System.Windows.Forms.Label
    Friend WithEvents grpKokuhoren As System.Windows.Forms.GroupBox
    Friend WithEvents grpSinseisyo As System.Windows.Forms.GroupBox
    Friend WithEvents grpJyukyusya As System.Windows.Forms.GroupBox
    Friend WithEvents btnSinseisyoEntry As System.Windows.Forms.Button
    Friend WithEvents btnSinseisyoSearch As System.Windows.Forms.Button
    Friend WithEvents btnJyukyusyaEntry As System.Windows.Forms.Button
    Friend WithEvents btnJyukyusyaSearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
