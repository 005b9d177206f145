<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form領域名クリップ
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
        Me.Label領域名 = New System.Windows.Forms.Label()
        Me.TextBox領域名 = New System.Windows.Forms.TextBox()
        Me.Button開始タグ = New System.Windows.Forms.Button()
        Me.Button終了タグ = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label領域名
        '
        Me.Label領域名.AutoSize = True
        Me.Label領域名.Location = New System.Drawing.Point(8, 12)
        Me.Label領域名.Name = "Label領域名"
        Me.Label領域名.Size = New System.Drawing.Size(69, 23)
        Me.Label領域名.TabIndex = 0
        Me.Label領域名.Text = "領域名:"
        '
        'TextBox領域名
        '
        Me.TextBox領域名.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox領域名.Location = New System.Drawing.Point(80, 8)
        Me.TextBox領域名.Name = "TextBox領域名"
        Me.TextBox領域名.Size = New System.Drawing.Size(232, 30)
        Me.TextBox領域名.TabIndex = 1
        '
        'Button開始タグ
        '
        Me.Button開始タグ.Location = New System.Drawing.Point(8, 48)
        Me.Button開始タグ.Name = "Button開始タグ"
        Me.Button開始タグ.Size = New System.Drawing.Size(148, 32)
        Me.Button開始タグ.TabIndex = 2
        Me.Button開始タグ.Text = "<!--名--> コピー"
        Me.Button開始タグ.UseVisualStyleBackColor = True
        '
        'Button終了タグ
        '
        Me.Button終了タグ.Location = New System.Drawing.Point(164, 48)
        Me.Button終了タグ.Name = "Button終了タグ"
        Me.Button終了タグ.Size = New System.Drawing.Size(148, 32)
        Me.Button終了タグ.TabIndex = 3
        Me.Button終了タグ.Text = "<!--/名--> コピー"
        Me.Button終了タグ.UseVisualStyleBackColor = True
        '
        'Form領域名クリップ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(320, 88)
        Me.Controls.Add(Me.Button終了タグ)
        Me.Controls.Add(Me.Button開始タグ)
        Me.Controls.Add(Me.TextBox領域名)
        Me.Controls.Add(Me.Label領域名)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form領域名クリップ"
        Me.Text = "領域指定タグ入力補助"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label領域名 As System.Windows.Forms.Label
    Friend WithEvents TextBox領域名 As System.Windows.Forms.TextBox
    Friend WithEvents Button開始タグ As System.Windows.Forms.Button
    Friend WithEvents Button終了タグ As System.Windows.Forms.Button

End Class
