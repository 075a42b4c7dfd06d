<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingMenu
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
        Me.btnIryokikan = New System.Windows.Forms.Button
        Me.btnPassChange = New System.Windows.Forms.Button
        Me.btnReturn = New System.Windows.Forms.Button
        Me.btnSinseisyoClear = New System.Windows.Forms.Button
        Me.btnNengoSetting = New System.Windows.Forms.Button
        Me.btnOpenManual = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnIryokikan
        '
        Me.btnIryokikan.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnIryokikan.Location = New System.Drawing.Point(289, 36)
        Me.btnIryokikan.Name = "btnIryokikan"
        Me.btnIryokikan.Size = New System.Drawing.Size(200, 50)
        Me.btnIryokikan.TabIndex = 1
        Me.btnIryokikan.Text = "医療機関情報修正"
        Me.btnIryokikan.UseVisualStyleBackColor = True
        '
        'btnPassChange
        '
        Me.btnPassChange.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPassChange.Location = New System.Drawing.Point(46, 36)
        Me.btnPassChange.Name = "btnPassChange"
        Me.btnPassChange.Size = New System.Drawing.Size(200, 50)
        Me.btnPassChange.TabIndex = 0
        Me.btnPassChange.Text = "ログインパスワード変更"
        Me.btnPassChange.UseVisualStyleBackColor = True
        '
        'btnReturn
        '
        Me.btnReturn.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnReturn.Location = New System.Drawing.Point(289, 236)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(200, 50)
        Me.btnReturn.TabIndex = 5
        Me.btnReturn.Text = "メインメニューへ戻る"
        Me.btnReturn.UseVisualStyleBackColor = True
        '
        'btnSinseisyoClear
        '
        Me.btnSinseisyoClear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSinseisyoClear.Location = New System.Drawing.Point(46, 236)
        Me.btnSinseisyoClear.Name = "btnSinseisyoClear"
        Me.btnSinseisyoClear.Size = New System.Drawing.Size(200, 50)
        Me.btnSinseisyoClear.TabIndex = 4
        Me.btnSinseisyoClear.Text = "申請書情報削除" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（取扱年月分）"
        Me.btnSinseisyoClear.UseVisualStyleBackColor = True
        '
        'btnNengoSetting
        '
        Me.btnNengoSetting.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNengoSetting.Location = New System.Drawing.Point(46, 136)
        Me.btnNengoSetting.Name = "btnNengoSetting"
        Me.btnNengoSetting.Size = New System.Drawing.Size(200, 50)
        Me.btnNengoSetting.TabIndex = 2
        Me.btnNengoSetting.Text = "年号修正"
        Me.btnNengoSetting.UseVisualStyleBackColor = True
        '
        'btnOpenManual
        '
        Me.btnOpenManual.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOpenManual.Location = New System.Drawing.Point(289, 136)
        Me.btnOpenManual.Name = "btnOpenManual"
        Me.btnOpenManual.Size = New System.Drawing.Size(200, 50)
        Me.btnOpenManual.TabIndex = 3
        Me.btnOpenManual.Text = "各種マニュアル"
        Me.btnOpenManual.UseVisualStyleBackColor = True
        '
        'frmSettingMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 335)
        Me.Controls.Add(Me.btnOpenManual)
        Me.Controls.Add(Me.btnNengoSetting)
        Me.Controls.Add(Me.btnSinseisyoClear)
        Me.Controls.Add(Me.btnReturn)
        Me.Controls.Add(Me.btnPassChange)
        Me.Controls.Add(Me.btnIryokikan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSettingMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "各種機能"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnIryokikan As System.Windows.Forms.Button
    Friend WithEvents btnPassChange As System.Windows.Forms.Button
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnSinseisyoClear As System.Windows.Forms.Button
    Friend WithEvents btnNengoSetting As System.Windows.Forms.Button
    Friend WithEvents btnOpenManual As System.Windows.Forms.Button
End Class
