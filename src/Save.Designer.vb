<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Save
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Save))
        Me.dgvSaveList = New System.Windows.Forms.DataGridView()
        Me.col_SaveName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_SaveDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Load = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        CType(Me.dgvSaveList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvSaveList
        '
        Me.dgvSaveList.AllowUserToAddRows = False
        Me.dgvSaveList.AllowUserToDeleteRows = False
        Me.dgvSaveList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSaveList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_SaveName, Me.col_SaveDate})
        Me.dgvSaveList.Location = New System.Drawing.Point(12, 93)
        Me.dgvSaveList.MultiSelect = False
        Me.dgvSaveList.Name = "dgvSaveList"
        Me.dgvSaveList.ReadOnly = True
        Me.dgvSaveList.RowTemplate.Height = 21
        Me.dgvSaveList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSaveList.Size = New System.Drawing.Size(521, 293)
        Me.dgvSaveList.TabIndex = 15
        '
        'col_SaveName
        '
        Me.col_SaveName.FillWeight = 300.0!
        Me.col_SaveName.HeaderText = "セーブ名"
        Me.col_SaveName.Name = "col_SaveName"
        Me.col_SaveName.ReadOnly = True
        Me.col_SaveName.Width = 300
        '
        'col_SaveDate
        '
        Me.col_SaveDate.FillWeight = 150.0!
        Me.col_SaveDate.HeaderText = "保存日付"
        Me.col_SaveDate.Name = "col_SaveDate"
        Me.col_SaveDate.ReadOnly = True
        Me.col_SaveDate.Width = 150
        '
        'btn_Save
        '
        Me.btn_Save.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.btn_Save.Location = New System.Drawing.Point(12, 17)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(120, 60)
        Me.btn_Save.TabIndex = 20
        Me.btn_Save.Text = "セーブ"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Load
        '
        Me.btn_Load.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.btn_Load.Location = New System.Drawing.Point(147, 17)
        Me.btn_Load.Name = "btn_Load"
        Me.btn_Load.Size = New System.Drawing.Size(120, 60)
        Me.btn_Load.TabIndex = 21
        Me.btn_Load.Text = "ロード"
        Me.btn_Load.UseVisualStyleBackColor = True
        '
        'btn_Delete
        '
        Me.btn_Delete.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.btn_Delete.Location = New System.Drawing.Point(284, 17)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(120, 60)
        Me.btn_Delete.TabIndex = 22
        Me.btn_Delete.Text = "削除"
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'Save
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(547, 398)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.btn_Load)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.dgvSaveList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Save"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "製造精霊「データ管理します！」"
        CType(Me.dgvSaveList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvSaveList As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents col_SaveName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_SaveDate As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
