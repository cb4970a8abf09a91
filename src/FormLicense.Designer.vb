<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLicense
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
        Me.LabelText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownYear = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMonth = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownDay = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.NumericUpDownYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelText
        '
        Me.LabelText.AutoSize = True
        Me.LabelText.Location = New System.Drawing.Point(12, 12)
        Me.LabelText.Name = "LabelText"
        Me.LabelText.Size = New System.Drawing.Size(200, 12)
        Me.LabelText.TabIndex = 0
        Me.LabelText.Text = "ライセンスキーを入力してください。"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ライセンスキー"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.Location = New System.Drawing.Point(100, 39)
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(250, 19)
        Me.TextBoxCode.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "生年月日"
        '
        'NumericUpDownYear
        '
        Me.NumericUpDownYear.Location = New System.Drawing.Point(100, 70)
        Me.NumericUpDownYear.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownYear.Name = "NumericUpDownYear"
        Me.NumericUpDownYear.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDownYear.TabIndex = 4
        '
        'NumericUpDownMonth
        '
        Me.NumericUpDownMonth.Location = New System.Drawing.Point(170, 70)
        Me.NumericUpDownMonth.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownMonth.Name = "NumericUpDownMonth"
        Me.NumericUpDownMonth.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDownMonth.TabIndex = 5
        '
        'NumericUpDownDay
        '
        Me.NumericUpDownDay.Location = New System.Drawing.Point(220, 70)
        Me.NumericUpDownDay.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDownDay.Name = "NumericUpDownDay"
        Me.NumericUpDownDay.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDownDay.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(194, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(275, 104)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FormLicense
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(362, 139)
        Me.Controls.Add(Me.LabelText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxCode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDownYear)
        Me.Controls.Add(Me.NumericUpDownMonth)
        Me.Controls.Add(Me.NumericUpDownDay)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormLicense"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス認証"
        CType(Me.NumericUpDownYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
