<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ショートカット作成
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label名前 = New System.Windows.Forms.Label()
        Me.TextBox名前 = New System.Windows.Forms.TextBox()
        Me.Label引数 = New System.Windows.Forms.Label()
        Me.TextBox引数 = New System.Windows.Forms.TextBox()
        Me.Button作成 = New System.Windows.Forms.Button()
        Me.Buttonキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label名前
        '
        Me.Label名前.AutoSize = True
        Me.Label名前.Location = New System.Drawing.Point(8, 12)
        Me.Label名前.Name = "Label名前"
        Me.Label名前.Size = New System.Drawing.Size(54, 23)
        Me.Label名前.TabIndex = 0
        Me.Label名前.Text = "名前:"
        '
        'TextBox名前
        '
        Me.TextBox名前.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox名前.Location = New System.Drawing.Point(72, 8)
        Me.TextBox名前.Name = "TextBox名前"
        Me.TextBox名前.Size = New System.Drawing.Size(392, 30)
        Me.TextBox名前.TabIndex = 1
        '
        'Label引数
        '
        Me.Label引数.AutoSize = True
        Me.Label引数.Location = New System.Drawing.Point(8, 52)
        Me.Label引数.Name = "Label引数"
        Me.Label引数.Size = New System.Drawing.Size(54, 23)
        Me.Label引数.TabIndex = 2
        Me.Label引数.Text = "引数:"
        '
        'TextBox引数
        '
        Me.TextBox引数.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox引数.Location = New System.Drawing.Point(72, 48)
        Me.TextBox引数.Name = "TextBox引数"
        Me.TextBox引数.ReadOnly = True
        Me.TextBox引数.Size = New System.Drawing.Size(392, 30)
        Me.TextBox引数.TabIndex = 3
        '
        'Button作成
        '
        Me.Button作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button作成.Location = New System.Drawing.Point(248, 92)
        Me.Button作成.Name = "Button作成"
        Me.Button作成.Size = New System.Drawing.Size(104, 32)
        Me.Button作成.TabIndex = 4
        Me.Button作成.Text = "作成"
        Me.Button作成.UseVisualStyleBackColor = True
        '
        'Buttonキャンセル
        '
        Me.Buttonキャンセル.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Buttonキャンセル.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Buttonキャンセル.Location = New System.Drawing.Point(360, 92)
        Me.Buttonキャンセル.Name = "Buttonキャンセル"
        Me.Buttonキャンセル.Size = New System.Drawing.Size(104, 32)
        Me.Buttonキャンセル.TabIndex = 5
        Me.Buttonキャンセル.Text = "キャンセル"
        Me.Buttonキャンセル.UseVisualStyleBackColor = True
        '
        'Form_ショートカット作成
        '
        Me.AcceptButton = Me.Button作成
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.Buttonキャンセル
        Me.ClientSize = New System.Drawing.Size(472, 132)
        Me.Controls.Add(Me.Buttonキャンセル)
        Me.Controls.Add(Me.Button作成)
        Me.Controls.Add(Me.TextBox引数)
        Me.Controls.Add(Me.Label引数)
        Me.Controls.Add(Me.TextBox名前)
        Me.Controls.Add(Me.Label名前)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ショートカット作成"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "デスクトップにショートカット作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label名前 As System.Windows.Forms.Label
    Friend WithEvents TextBox名前 As System.Windows.Forms.TextBox
    Friend WithEvents Label引数 As System.Windows.Forms.Label
    Friend WithEvents TextBox引数 As System.Windows.Forms.TextBox
    Friend WithEvents Button作成 As System.Windows.Forms.Button
    Friend WithEvents Buttonキャンセル As System.Windows.Forms.Button

End Class
