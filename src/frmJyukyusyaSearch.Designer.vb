<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJyukyusyaSearch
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.txtSerchJyukyusyaNo = New System.Windows.Forms.TextBox()
        Me.lblJyukyusyaNo = New System.Windows.Forms.Label()
        Me.lblNameKana = New System.Windows.Forms.Label()
        Me.txtSerchNameKana = New System.Windows.Forms.TextBox()
        Me.dgvSearchResult = New System.Windows.Forms.DataGridView()
        Me.grpSearch = New System.Windows.Forms.GroupBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnOutCSV = New System.Windows.Forms.Button()
        Me.lblKensu = New System.Windows.Forms.Label()
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(366, 454)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(100, 50)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = "選択"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClose.Location = New System.Drawing.Point(619, 454)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(450, 62)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(91, 49)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(496, 454)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 50)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'txtSerchJyukyusyaNo
        '
        Me.txtSerchJyukyusyaNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerchJyukyusyaNo.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSerchJyukyusyaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerchJyukyusyaNo.Location = New System.Drawing.Point(197, 27)
        Me.txtSerchJyukyusyaNo.MaxLength = 11
        Me.txtSerchJyukyusyaNo.Name = "txtSerchJyukyusyaNo"
        Me.txtSerchJyukyusyaNo.Size = New System.Drawing.Size(179, 26)
        Me.txtSerchJyukyusyaNo.TabIndex = 1
        '
        'lblJyukyusyaNo
        '
        Me.lblJyukyusyaNo.AutoSize = True
        Me.lblJyukyusyaNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJyukyusyaNo.Location = New System.Drawing.Point(28, 37)
        Me.lblJyukyusyaNo.Name = "lblJyukyusyaNo"
        Me.lblJyukyusyaNo.Size = New System.Drawing.Size(120, 16)
        Me.lblJyukyusyaNo.TabIndex = 0
        Me.lblJyukyusyaNo.Text = "受給資格者番号"
        '
        'lblNameKana
        '
        Me.lblNameKana.AutoSize = True
        Me.lblNameKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNameKana.Location = New System.Drawing.Point(28, 78)
        Me.lblNameKana.Name = "lblNameKana"
        Me.lblNameKana.Size = New System.Drawing.Size(160, 16)
        Me.lblNameKana.TabIndex = 0
        Me.lblNameKana.Text = "受給資格者氏名（カナ）"
        '
        'txtSerchNameKana
        '
        Me.txtSerchNameKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerchNameKana.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSerchNameKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSerchNameKana.Location = New System.Drawing.Point(197, 74)
        Me.txtSerchNameKana.MaxLength = 40
        Me.txtSerchNameKana.Name = "txtSerchNameKana"
        Me.txtSerchNameKana.Size = New System.Drawing.Size(213, 26)
        Me.txtSerchNameKana.TabIndex = 2
        '
        'dgvSearchResult
        '
        Me.dgvSearchResult.AllowUserToAddRows = False
        Me.dgvSearchResult.AllowUserToDeleteRows = False
        Me.dgvSearchResult.AllowUserToResizeColumns = False
        Me.dgvSearchResult.AllowUserToResizeRows = False
        Me.dgvSearchResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSearchResult.Location = New System.Drawing.Point(46, 199)
        Me.dgvSearchResult.MultiSelect = False
        Me.dgvSearchResult.Name = "dgvSearchResult"
        Me.dgvSearchResult.RowHeadersVisible = False
        Me.dgvSearchResult.RowTemplate.Height = 21
        Me.dgvSearchResult.Size = New System.Drawing.Size(673, 200)
        Me.dgvSearchResult.TabIndex = 4
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.btnClear)
        Me.grpSearch.Controls.Add(Me.txtSerchNameKana)
        Me.grpSearch.Controls.Add(Me.lblNameKana)
        Me.grpSearch.Controls.Add(Me.lblJyukyusyaNo)
        Me.grpSearch.Controls.Add(Me.txtSerchJyukyusyaNo)
        Me.grpSearch.Controls.Add(Me.btnSearch)
        Me.grpSearch.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpSearch.Location = New System.Drawing.Point(46, 36)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(673, 127)
        Me.grpSearch.TabIndex = 0
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "■検索条件"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnClear.Location = New System.Drawing.Point(558, 62)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(91, 49)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "クリア"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnOutCSV
        '
        Me.btnOutCSV.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOutCSV.Location = New System.Drawing.Point(236, 454)
        Me.btnOutCSV.Name = "btnOutCSV"
        Me.btnOutCSV.Size = New System.Drawing.Size(100, 50)
        Me.btnOutCSV.TabIndex = 5
        Me.btnOutCSV.Text = "CSV出力"
        Me.btnOutCSV.UseVisualStyleBackColor = True
        '
        'lblKensu
        '
        Me.lblKensu.AutoSize = True
        Me.lblKensu.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKensu.Location = New System.Drawing.Point(468, 172)
        Me.lblKensu.Name = "lblKensu"
        Me.lblKensu.Size = New System.Drawing.Size(284, 19)
        Me.lblKensu.TabIndex = 6
        Me.lblKensu.Text = "検索結果： 9999件 （全1000件）"
        '
        'frmJyukyusyaSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 543)
        Me.Controls.Add(Me.lblKensu)
        Me.Controls.Add(Me.btnOutCSV)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.dgvSearchResult)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmJyukyusyaSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "受給資格者情報検索"
        CType(Me.dgvSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtSerchJyukyusyaNo As System.Windows.Forms.TextBox
    Friend WithEvents lblJyukyusyaNo As System.Windows.Forms.Label
    Friend WithEvents lblNameKana As System.Windows.Forms.Label
    Friend WithEvents txtSerchNameKana As System.Windows.Forms.TextBox
    Friend WithEvents dgvSearchResult As System.Windows.Forms.DataGridView
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnOutCSV As System.Windows.Forms.Button
    Friend WithEvents lblKensu As System.Windows.Forms.Label
End Class
