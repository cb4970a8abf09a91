Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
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
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataSet1 = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.上へToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下へToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RssDataSet = New System.Data.DataSet()
        Me.RssDataTable = New System.Data.DataTable()
        Me.colDataVisible = New System.Data.DataColumn()
        Me.colDataRssUrl = New System.Data.DataColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.btnUnselect = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.colDataRssName = New System.Data.DataColumn()
        Me.colCheckBox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colRssName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRssUrl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.RssDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RssDataTable, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(514, 383)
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCheckBox, Me.colRssName, Me.colRssUrl})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.DataMember = "RssData"
        Me.DataGridView1.DataSource = Me.RssDataSet
        Me.DataGridView1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(502, 371)
        Me.DataGridView1.TabIndex = 104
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.上へToolStripMenuItem, Me.下へToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(93, 48)
        '
        '上へToolStripMenuItem
        '
        Me.上へToolStripMenuItem.Name = "上へToolStripMenuItem"
        Me.上へToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.上へToolStripMenuItem.Text = "上へ"
        '
        '下へToolStripMenuItem
        '
        Me.下へToolStripMenuItem.Name = "下へToolStripMenuItem"
        Me.下へToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.下へToolStripMenuItem.Text = "下へ"
        '
        'RssDataSet
        '
        Me.RssDataSet.DataSetName = "RssDataList"
        Me.RssDataSet.Tables.AddRange(New System.Data.DataTable() {Me.RssDataTable})
        '
        'RssDataTable
        '
        Me.RssDataTable.Columns.AddRange(New System.Data.DataColumn() {Me.colDataVisible, Me.colDataRssName, Me.colDataRssUrl})
        Me.RssDataTable.TableName = "RssData"
        '
        'colDataVisible
        '
        Me.colDataVisible.AllowDBNull = False
        Me.colDataVisible.ColumnName = "Enabled"
        Me.colDataVisible.DataType = GetType(Boolean)
        Me.colDataVisible.DefaultValue = True
        '
        'colDataRssUrl
        '
        Me.colDataRssUrl.Caption = "RSS URL"
        Me.colDataRssUrl.ColumnName = "RssUrl"
        Me.colDataRssUrl.DefaultValue = "http://"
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
        'colDataRssName
        '
        Me.colDataRssName.Caption = "RSS名"
        Me.colDataRssName.ColumnName = "RssName"
        '
        'colCheckBox
        '
        Me.colCheckBox.DataPropertyName = "Enabled"
        Me.colCheckBox.Frozen = True
        Me.colCheckBox.HeaderText = "可否"
        Me.colCheckBox.Name = "colCheckBox"
        Me.colCheckBox.Width = 55
        '
        'colRssName
        '
        Me.colRssName.DataPropertyName = "RssName"
        Me.colRssName.HeaderText = "RSS名"
        Me.colRssName.Name = "colRssName"
        Me.colRssName.Width = 180
        '
        'colRssUrl
        '
        Me.colRssUrl.DataPropertyName = "RssUrl"
        Me.colRssUrl.HeaderText = "RSS URL"
        Me.colRssUrl.Name = "colRssUrl"
        Me.colRssUrl.Width = 200
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 452)
        Me.Controls.Add(Me.btnUnselect)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form7"
        Me.Text = "設定変更－更新対象のブログ"
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.RssDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RssDataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents RssDataSet As System.Data.DataSet
    Friend WithEvents RssDataTable As System.Data.DataTable
    Friend WithEvents colDataVisible As System.Data.DataColumn
    Friend WithEvents colDataRssUrl As System.Data.DataColumn
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 上へToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下へToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUnselect As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents colDataRssName As System.Data.DataColumn
    Friend WithEvents colCheckBox As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colRssName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRssUrl As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
