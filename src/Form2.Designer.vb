<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.btnBlog = New System.Windows.Forms.Button()
        Me.btnRss = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnBlog
        '
        Me.btnBlog.Location = New System.Drawing.Point(12, 12)
        Me.btnBlog.Name = "btnBlog"
        Me.btnBlog.Size = New System.Drawing.Size(200, 23)
        Me.btnBlog.TabIndex = 0
        Me.btnBlog.Text = "更新対象のブログ"
        Me.btnBlog.UseVisualStyleBackColor = True
        '
        'btnRss
        '
        Me.btnRss.Location = New System.Drawing.Point(12, 41)
        Me.btnRss.Name = "btnRss"
        Me.btnRss.Size = New System.Drawing.Size(200, 23)
        Me.btnRss.TabIndex = 1
        Me.btnRss.Text = "読み込むRSS"
        Me.btnRss.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(137, 80)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "閉じる"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(224, 115)
        Me.Controls.Add(Me.btnBlog)
        Me.Controls.Add(Me.btnRss)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定変更"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBlog As System.Windows.Forms.Button
    Friend WithEvents btnRss As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
