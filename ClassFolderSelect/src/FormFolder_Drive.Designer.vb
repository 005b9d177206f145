<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFolder_Drive
	Inherits System.Windows.Forms.Form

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

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.ListBoxドライブ = New System.Windows.Forms.ListBox
		Me.SuspendLayout()
		'
		'ListBoxドライブ
		'
		Me.ListBoxドライブ.BackColor = System.Drawing.SystemColors.Info
		Me.ListBoxドライブ.Dock = System.Windows.Forms.DockStyle.Fill
		Me.ListBoxドライブ.ForeColor = System.Drawing.Color.Black
		Me.ListBoxドライブ.FormattingEnabled = True
		Me.ListBoxドライブ.IntegralHeight = False
		Me.ListBoxドライブ.ItemHeight = 23
		Me.ListBoxドライブ.Location = New System.Drawing.Point(0, 0)
		Me.ListBoxドライブ.Name = "ListBoxドライブ"
		Me.ListBoxドライブ.Size = New System.Drawing.Size(176, 302)
		Me.ListBoxドライブ.TabIndex = 0
		'
		'FormFolder_Drive
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(176, 302)
		Me.Controls.Add(Me.ListBoxドライブ)
		Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FormFolder_Drive"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "ドライブ選択"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents ListBoxドライブ As System.Windows.Forms.ListBox

End Class
