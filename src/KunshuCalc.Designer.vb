<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KunshuCalc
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KunshuCalc))
        Me.cmb_CategoryList = New System.Windows.Forms.ComboBox()
        Me.cmb_ItemList = New System.Windows.Forms.ComboBox()
        Me.btn_Submit = New System.Windows.Forms.Button()
        Me.num_ItemNum = New System.Windows.Forms.NumericUpDown()
        Me.dgvListItem = New System.Windows.Forms.DataGridView()
        Me.col_RecipeNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ItemNumBase = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ItemNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ItemSet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ItemNumSum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_plus00010 = New System.Windows.Forms.Button()
        Me.btn_plus00100 = New System.Windows.Forms.Button()
        Me.btn_plus01000 = New System.Windows.Forms.Button()
        Me.btn_plus10000 = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_ListReset = New System.Windows.Forms.Button()
        Me.dgvListMaterial = New System.Windows.Forms.DataGridView()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.btn_reset00000 = New System.Windows.Forms.Button()
        Me.btn_plus00001 = New System.Windows.Forms.Button()
        Me.btn_SaveOption = New System.Windows.Forms.Button()
        Me.dgvListOneItem = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_grvTitle_sum = New System.Windows.Forms.Label()
        Me.lbl_grvTitle_OneItem = New System.Windows.Forms.Label()
        Me.txtMaterialMemo = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.col_ListName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ListSum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.num_ItemNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvListOneItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb_CategoryList
        '
        Me.cmb_CategoryList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_CategoryList.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.cmb_CategoryList.FormattingEnabled = True
        Me.cmb_CategoryList.Location = New System.Drawing.Point(22, 40)
        Me.cmb_CategoryList.Name = "cmb_CategoryList"
        Me.cmb_CategoryList.Size = New System.Drawing.Size(134, 28)
        Me.cmb_CategoryList.TabIndex = 0
        '
        'cmb_ItemList
        '
        Me.cmb_ItemList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_ItemList.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.cmb_ItemList.FormattingEnabled = True
        Me.cmb_ItemList.Location = New System.Drawing.Point(178, 40)
        Me.cmb_ItemList.Name = "cmb_ItemList"
        Me.cmb_ItemList.Size = New System.Drawing.Size(318, 28)
        Me.cmb_ItemList.TabIndex = 1
        '
        'btn_Submit
        '
        Me.btn_Submit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btn_Submit.Location = New System.Drawing.Point(446, 119)
        Me.btn_Submit.Name = "btn_Submit"
        Me.btn_Submit.Size = New System.Drawing.Size(80, 40)
        Me.btn_Submit.TabIndex = 3
        Me.btn_Submit.Text = "一覧追加"
        Me.btn_Submit.UseVisualStyleBackColor = True
        '
        'num_ItemNum
        '
        Me.num_ItemNum.Font = New System.Drawing.Font("MS UI Gothic", 15.0!)
        Me.num_ItemNum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.num_ItemNum.Location = New System.Drawing.Point(22, 103)
        Me.num_ItemNum.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.num_ItemNum.Name = "num_ItemNum"
        Me.num_ItemNum.Size = New System.Drawing.Size(170, 27)
        Me.num_ItemNum.TabIndex = 2
        Me.num_ItemNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.num_ItemNum.ThousandsSeparator = True
        '
        'dgvListItem
        '
        Me.dgvListItem.AllowUserToAddRows = False
        Me.dgvListItem.AllowUserToDeleteRows = False
        Me.dgvListItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_RecipeNo, Me.col_ItemName, Me.col_ItemNumBase, Me.col_ItemNum, Me.col_ItemSet, Me.col_ItemNumSum})
        Me.dgvListItem.Location = New System.Drawing.Point(19, 177)
        Me.dgvListItem.Name = "dgvListItem"
        Me.dgvListItem.ReadOnly = True
        Me.dgvListItem.RowTemplate.Height = 21
        Me.dgvListItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListItem.Size = New System.Drawing.Size(593, 541)
        Me.dgvListItem.TabIndex = 4
        '
        'col_RecipeNo
        '
        Me.col_RecipeNo.FillWeight = 25.0!
        Me.col_RecipeNo.HeaderText = "レシピNo"
        Me.col_RecipeNo.Name = "col_RecipeNo"
        Me.col_RecipeNo.ReadOnly = True
        Me.col_RecipeNo.Visible = False
        Me.col_RecipeNo.Width = 25
        '
        'col_ItemName
        '
        Me.col_ItemName.FillWeight = 175.0!
        Me.col_ItemName.HeaderText = "アイテム名"
        Me.col_ItemName.Name = "col_ItemName"
        Me.col_ItemName.ReadOnly = True
        Me.col_ItemName.Width = 175
        '
        'col_ItemNumBase
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.col_ItemNumBase.DefaultCellStyle = DataGridViewCellStyle5
        Me.col_ItemNumBase.FillWeight = 80.0!
        Me.col_ItemNumBase.HeaderText = "生産単位"
        Me.col_ItemNumBase.Name = "col_ItemNumBase"
        Me.col_ItemNumBase.ReadOnly = True
        Me.col_ItemNumBase.Width = 80
        '
        'col_ItemNum
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.col_ItemNum.DefaultCellStyle = DataGridViewCellStyle6
        Me.col_ItemNum.FillWeight = 95.0!
        Me.col_ItemNum.HeaderText = "製造したい数"
        Me.col_ItemNum.Name = "col_ItemNum"
        Me.col_ItemNum.ReadOnly = True
        Me.col_ItemNum.Width = 95
        '
        'col_ItemSet
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.col_ItemSet.DefaultCellStyle = DataGridViewCellStyle7
        Me.col_ItemSet.FillWeight = 80.0!
        Me.col_ItemSet.HeaderText = "セット数"
        Me.col_ItemSet.Name = "col_ItemSet"
        Me.col_ItemSet.ReadOnly = True
        Me.col_ItemSet.Width = 80
        '
        'col_ItemNumSum
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.col_ItemNumSum.DefaultCellStyle = DataGridViewCellStyle8
        Me.col_ItemNumSum.FillWeight = 95.0!
        Me.col_ItemNumSum.HeaderText = "製造数合計"
        Me.col_ItemNumSum.Name = "col_ItemNumSum"
        Me.col_ItemNumSum.ReadOnly = True
        Me.col_ItemNumSum.Width = 95
        '
        'btn_plus00010
        '
        Me.btn_plus00010.Location = New System.Drawing.Point(103, 136)
        Me.btn_plus00010.Name = "btn_plus00010"
        Me.btn_plus00010.Size = New System.Drawing.Size(75, 23)
        Me.btn_plus00010.TabIndex = 12
        Me.btn_plus00010.Text = "+10"
        Me.btn_plus00010.UseVisualStyleBackColor = True
        '
        'btn_plus00100
        '
        Me.btn_plus00100.Location = New System.Drawing.Point(184, 136)
        Me.btn_plus00100.Name = "btn_plus00100"
        Me.btn_plus00100.Size = New System.Drawing.Size(75, 23)
        Me.btn_plus00100.TabIndex = 13
        Me.btn_plus00100.Text = "+100"
        Me.btn_plus00100.UseVisualStyleBackColor = True
        '
        'btn_plus01000
        '
        Me.btn_plus01000.Location = New System.Drawing.Point(265, 136)
        Me.btn_plus01000.Name = "btn_plus01000"
        Me.btn_plus01000.Size = New System.Drawing.Size(75, 23)
        Me.btn_plus01000.TabIndex = 14
        Me.btn_plus01000.Text = "+1,000"
        Me.btn_plus01000.UseVisualStyleBackColor = True
        '
        'btn_plus10000
        '
        Me.btn_plus10000.Location = New System.Drawing.Point(346, 136)
        Me.btn_plus10000.Name = "btn_plus10000"
        Me.btn_plus10000.Size = New System.Drawing.Size(75, 23)
        Me.btn_plus10000.TabIndex = 15
        Me.btn_plus10000.Text = "+10,000"
        Me.btn_plus10000.UseVisualStyleBackColor = True
        '
        'btn_Reset
        '
        Me.btn_Reset.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btn_Reset.Location = New System.Drawing.Point(532, 28)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(80, 40)
        Me.btn_Reset.TabIndex = 4
        Me.btn_Reset.Text = "リセット"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "カテゴリー"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(175, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "製造対象アイテム"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(16, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "製造したい数"
        '
        'btn_ListReset
        '
        Me.btn_ListReset.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btn_ListReset.Location = New System.Drawing.Point(807, 40)
        Me.btn_ListReset.Name = "btn_ListReset"
        Me.btn_ListReset.Size = New System.Drawing.Size(80, 40)
        Me.btn_ListReset.TabIndex = 6
        Me.btn_ListReset.Text = "一覧" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リセット"
        Me.btn_ListReset.UseVisualStyleBackColor = True
        '
        'dgvListMaterial
        '
        Me.dgvListMaterial.AllowUserToAddRows = False
        Me.dgvListMaterial.AllowUserToDeleteRows = False
        Me.dgvListMaterial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListMaterial.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_ListName, Me.col_ListSum})
        Me.dgvListMaterial.Location = New System.Drawing.Point(636, 465)
        Me.dgvListMaterial.Name = "dgvListMaterial"
        Me.dgvListMaterial.ReadOnly = True
        Me.dgvListMaterial.RowTemplate.Height = 21
        Me.dgvListMaterial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListMaterial.Size = New System.Drawing.Size(350, 253)
        Me.dgvListMaterial.TabIndex = 14
        '
        'btn_Delete
        '
        Me.btn_Delete.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btn_Delete.Location = New System.Drawing.Point(532, 119)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(80, 40)
        Me.btn_Delete.TabIndex = 5
        Me.btn_Delete.Text = "一覧削除"
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_reset00000
        '
        Me.btn_reset00000.Location = New System.Drawing.Point(198, 105)
        Me.btn_reset00000.Name = "btn_reset00000"
        Me.btn_reset00000.Size = New System.Drawing.Size(47, 27)
        Me.btn_reset00000.TabIndex = 10
        Me.btn_reset00000.Text = "0"
        Me.btn_reset00000.UseVisualStyleBackColor = True
        '
        'btn_plus00001
        '
        Me.btn_plus00001.Location = New System.Drawing.Point(22, 136)
        Me.btn_plus00001.Name = "btn_plus00001"
        Me.btn_plus00001.Size = New System.Drawing.Size(75, 23)
        Me.btn_plus00001.TabIndex = 11
        Me.btn_plus00001.Text = "+1"
        Me.btn_plus00001.UseVisualStyleBackColor = True
        '
        'btn_SaveOption
        '
        Me.btn_SaveOption.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.btn_SaveOption.Location = New System.Drawing.Point(906, 40)
        Me.btn_SaveOption.Name = "btn_SaveOption"
        Me.btn_SaveOption.Size = New System.Drawing.Size(80, 40)
        Me.btn_SaveOption.TabIndex = 7
        Me.btn_SaveOption.Text = "保存機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "呼び出し"
        Me.btn_SaveOption.UseVisualStyleBackColor = True
        '
        'dgvListOneItem
        '
        Me.dgvListOneItem.AllowUserToAddRows = False
        Me.dgvListOneItem.AllowUserToDeleteRows = False
        Me.dgvListOneItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListOneItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgvListOneItem.Location = New System.Drawing.Point(636, 200)
        Me.dgvListOneItem.Name = "dgvListOneItem"
        Me.dgvListOneItem.ReadOnly = True
        Me.dgvListOneItem.RowTemplate.Height = 21
        Me.dgvListOneItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvListOneItem.Size = New System.Drawing.Size(350, 227)
        Me.dgvListOneItem.TabIndex = 20
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 175.0!
        Me.DataGridViewTextBoxColumn1.HeaderText = "材料名"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 175
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn2.HeaderText = "材料数"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'lbl_grvTitle_sum
        '
        Me.lbl_grvTitle_sum.AutoSize = True
        Me.lbl_grvTitle_sum.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lbl_grvTitle_sum.Location = New System.Drawing.Point(633, 446)
        Me.lbl_grvTitle_sum.Name = "lbl_grvTitle_sum"
        Me.lbl_grvTitle_sum.Size = New System.Drawing.Size(88, 16)
        Me.lbl_grvTitle_sum.TabIndex = 21
        Me.lbl_grvTitle_sum.Text = "累計材料数"
        '
        'lbl_grvTitle_OneItem
        '
        Me.lbl_grvTitle_OneItem.AutoSize = True
        Me.lbl_grvTitle_OneItem.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lbl_grvTitle_OneItem.Location = New System.Drawing.Point(633, 181)
        Me.lbl_grvTitle_OneItem.Name = "lbl_grvTitle_OneItem"
        Me.lbl_grvTitle_OneItem.Size = New System.Drawing.Size(69, 16)
        Me.lbl_grvTitle_OneItem.TabIndex = 22
        Me.lbl_grvTitle_OneItem.Text = "の材料数"
        Me.lbl_grvTitle_OneItem.Visible = False
        '
        'txtMaterialMemo
        '
        Me.txtMaterialMemo.BackColor = System.Drawing.Color.White
        Me.txtMaterialMemo.Location = New System.Drawing.Point(636, 95)
        Me.txtMaterialMemo.Multiline = True
        Me.txtMaterialMemo.Name = "txtMaterialMemo"
        Me.txtMaterialMemo.ReadOnly = True
        Me.txtMaterialMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMaterialMemo.Size = New System.Drawing.Size(350, 71)
        Me.txtMaterialMemo.TabIndex = 23
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(909, 9)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(90, 12)
        Me.LinkLabel1.TabIndex = 25
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "製造精霊について"
        '
        'col_ListName
        '
        Me.col_ListName.FillWeight = 175.0!
        Me.col_ListName.HeaderText = "材料名"
        Me.col_ListName.Name = "col_ListName"
        Me.col_ListName.ReadOnly = True
        Me.col_ListName.Width = 175
        '
        'col_ListSum
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.col_ListSum.DefaultCellStyle = DataGridViewCellStyle2
        Me.col_ListSum.HeaderText = "材料数"
        Me.col_ListSum.Name = "col_ListSum"
        Me.col_ListSum.ReadOnly = True
        '
        'KunshuCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtMaterialMemo)
        Me.Controls.Add(Me.lbl_grvTitle_OneItem)
        Me.Controls.Add(Me.lbl_grvTitle_sum)
        Me.Controls.Add(Me.dgvListOneItem)
        Me.Controls.Add(Me.btn_SaveOption)
        Me.Controls.Add(Me.btn_plus00001)
        Me.Controls.Add(Me.btn_reset00000)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.dgvListMaterial)
        Me.Controls.Add(Me.btn_ListReset)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_plus10000)
        Me.Controls.Add(Me.btn_plus01000)
        Me.Controls.Add(Me.btn_plus00100)
        Me.Controls.Add(Me.btn_plus00010)
        Me.Controls.Add(Me.dgvListItem)
        Me.Controls.Add(Me.num_ItemNum)
        Me.Controls.Add(Me.btn_Submit)
        Me.Controls.Add(Me.cmb_ItemList)
        Me.Controls.Add(Me.cmb_CategoryList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "KunshuCalc"
        Me.Text = "製造精霊「材料計算します！」"
        CType(Me.num_ItemNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvListOneItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_CategoryList As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_ItemList As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Submit As System.Windows.Forms.Button
    Friend WithEvents num_ItemNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents dgvListItem As System.Windows.Forms.DataGridView
    Friend WithEvents btn_plus00010 As System.Windows.Forms.Button
    Friend WithEvents btn_plus00100 As System.Windows.Forms.Button
    Friend WithEvents btn_plus01000 As System.Windows.Forms.Button
    Friend WithEvents btn_plus10000 As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_ListReset As System.Windows.Forms.Button
    Friend WithEvents dgvListMaterial As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_reset00000 As System.Windows.Forms.Button
    Friend WithEvents btn_plus00001 As System.Windows.Forms.Button
    Friend WithEvents btn_SaveOption As System.Windows.Forms.Button
    Friend WithEvents dgvListOneItem As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_grvTitle_sum As System.Windows.Forms.Label
    Friend WithEvents lbl_grvTitle_OneItem As System.Windows.Forms.Label
    Friend WithEvents txtMaterialMemo As System.Windows.Forms.TextBox
    Friend WithEvents col_RecipeNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ItemNumBase As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ItemNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ItemSet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ItemNumSum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents col_ListName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ListSum As System.Windows.Forms.DataGridViewTextBoxColumn


End Class
