<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colCheckBox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBlogTarget = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataSet1 = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.colLoginId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLoginPassword = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.上へToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下へToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginDataSet = New System.Data.DataSet()
        Me.LoginDataTable = New System.Data.DataTable()
        Me.colDataVisible = New System.Data.DataColumn()
        Me.colDataBlogType = New System.Data.DataColumn()
        Me.colDataLoginId = New System.Data.DataColumn()
        Me.colDataLoginPassword = New System.Data.DataColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.btnUnselect = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.LoginDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoginDataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(459, 426)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 102
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(378, 426)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 101
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(514, 382)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ログイン情報"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCheckBox, Me.colBlogTarget, Me.colLoginId, Me.colLoginPassword})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.DataMember = "LoginData"
        Me.DataGridView1.DataSource = Me.LoginDataSet
        Me.DataGridView1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(502, 371)
        Me.DataGridView1.TabIndex = 104
        '
        'colCheckBox
        '
        Me.colCheckBox.DataPropertyName = "Enabled"
        Me.colCheckBox.Frozen = True
        Me.colCheckBox.HeaderText = "可否"
        Me.colCheckBox.Name = "colCheckBox"
        Me.colCheckBox.Width = 55
        '
        'colBlogTarget
        '
        Me.colBlogTarget.DataPropertyName = "BlogType"
        Me.colBlogTarget.DataSource = Me.DataSet1
        Me.colBlogTarget.DisplayMember = "Table1.Column2"
        Me.colBlogTarget.Frozen = True
        Me.colBlogTarget.HeaderText = "ブログサービス"
        Me.colBlogTarget.Name = "colBlogTarget"
        Me.colBlogTarget.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBlogTarget.ValueMember = "Table1.Column1"
        Me.colBlogTarget.Width = 120
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Column1"
        Me.DataColumn1.DataType = GetType(Integer)
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Column2"
        '
        'colLoginId
        '
        Me.colLoginId.DataPropertyName = "LoginID"
        Me.colLoginId.Frozen = True
        Me.colLoginId.HeaderText = "ログインID"
        Me.colLoginId.Name = "colLoginId"
        Me.colLoginId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLoginId.Width = 120
        '
        'colLoginPassword
        '
        Me.colLoginPassword.DataPropertyName = "LoginPassword"
        DataGridViewCellStyle1.Format = "****************"
        Me.colLoginPassword.DefaultCellStyle = DataGridViewCellStyle1
        Me.colLoginPassword.Frozen = True
        Me.colLoginPassword.HeaderText = "ログインパスワード"
        Me.colLoginPassword.Name = "colLoginPassword"
        Me.colLoginPassword.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLoginPassword.Width = 150
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.上へToolStripMenuItem, Me.下へToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(101, 48)
        '
        '上へToolStripMenuItem
        '
        Me.上へToolStripMenuItem.Name = "上へToolStripMenuItem"
        Me.上へToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.上へToolStripMenuItem.Text = "上へ"
        '
        '下へToolStripMenuItem
        '
        Me.下へToolStripMenuItem.Name = "下へToolStripMenuItem"
        Me.下へToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.下へToolStripMenuItem.Text = "下へ"
        '
        'LoginDataSet
        '
        Me.LoginDataSet.DataSetName = "LoginDataList"
        Me.LoginDataSet.Tables.AddRange(New System.Data.DataTable() {Me.LoginDataTable})
        '
        'LoginDataTable
        '
        Me.LoginDataTable.Columns.AddRange(New System.Data.DataColumn() {Me.colDataVisible, Me.colDataBlogType, Me.colDataLoginId, Me.colDataLoginPassword})
        Me.LoginDataTable.TableName = "LoginData"
        '
        'colDataVisible
        '
        Me.colDataVisible.AllowDBNull = False
        Me.colDataVisible.ColumnName = "Enabled"
        Me.colDataVisible.DataType = GetType(Boolean)
        Me.colDataVisible.DefaultValue = True
        '
        'colDataBlogType
        '
        Me.colDataBlogType.AllowDBNull = False
        Me.colDataBlogType.ColumnName = "BlogType"
        Me.colDataBlogType.DataType = GetType(Integer)
        Me.colDataBlogType.DefaultValue = 1
        '
        'colDataLoginId
        '
        Me.colDataLoginId.ColumnName = "LoginID"
        Me.colDataLoginId.DefaultValue = ""
        '
        'colDataLoginPassword
        '
        Me.colDataLoginPassword.ColumnName = "LoginPassword"
        Me.colDataLoginPassword.DefaultValue = ""
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(522, 408)
        Me.TabControl1.TabIndex = 104
        '
        'btnUnselect
        '
        Me.btnUnselect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnselect.Location = New System.Drawing.Point(93, 426)
        Me.btnUnselect.Name = "btnUnselect"
        Me.btnUnselect.Size = New System.Drawing.Size(75, 23)
        Me.btnUnselect.TabIndex = 92
        Me.btnUnselect.Text = "全解除"
        Me.btnUnselect.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(12, 426)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 91
        Me.btnSelect.Text = "全選択"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 452)
        Me.Controls.Add(Me.btnUnselect)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form6"
        Me.Text = "設定変更－更新対象のブログ"
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.LoginDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoginDataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents LoginDataSet As System.Data.DataSet
    Friend WithEvents LoginDataTable As System.Data.DataTable
    Friend WithEvents colDataVisible As System.Data.DataColumn
    Friend WithEvents colDataBlogType As System.Data.DataColumn
    Friend WithEvents colDataLoginId As System.Data.DataColumn
    Friend WithEvents colDataLoginPassword As System.Data.DataColumn
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 上へToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下へToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents colCheckBox As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colBlogTarget As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colLoginId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLoginPassword As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnUnselect As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
End Class
