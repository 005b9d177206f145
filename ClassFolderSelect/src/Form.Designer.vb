<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form
	Inherits System.Windows.Forms.Form

	'Форма переопределяет dispose для очистки списка компонентов.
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

	'Является обязательной для конструктора форм Windows Forms
	Private components As System.ComponentModel.IContainer

	'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
	'Для ее изменения используйте конструктор форм Windows Form.  
	'Не изменяйте ее в редакторе исходного кода.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form))
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.ListBoxフォルダ = New System.Windows.Forms.ListBox
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.親フォルダへToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ドライブ変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.エクスプローラ_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.参照_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.Cancel_ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.OK_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.Button親 = New System.Windows.Forms.Button
		Me.Button_Dirve = New System.Windows.Forms.Button
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.ContextMenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'Timer1
		'
		'
		'ListBoxフォルダ
		'
		Me.ListBoxフォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
		Me.ListBoxフォルダ.BackColor = System.Drawing.SystemColors.Info
		Me.ListBoxフォルダ.ContextMenuStrip = Me.ContextMenuStrip1
		Me.ListBoxフォルダ.ForeColor = System.Drawing.Color.Black
		Me.ListBoxフォルダ.FormattingEnabled = True
		Me.ListBoxフォルダ.IntegralHeight = False
		Me.ListBoxフォルダ.ItemHeight = 23
		Me.ListBoxフォルダ.Location = New System.Drawing.Point(0, 28)
		Me.ListBoxフォルダ.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
		Me.ListBoxフォルダ.Name = "ListBoxフォルダ"
		Me.ListBoxフォルダ.Size = New System.Drawing.Size(174, 276)
		Me.ListBoxフォルダ.TabIndex = 1
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.親フォルダへToolStripMenuItem, Me.ドライブ変更ToolStripMenuItem, Me.エクスプローラ_ToolStripMenuItem1, Me.参照_ToolStripMenuItem1, Me.Cancel_ToolStripMenuItem1, Me.OK_ToolStripMenuItem})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.ShowImageMargin = False
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(209, 148)
		'
		'親フォルダへToolStripMenuItem
		'
		Me.親フォルダへToolStripMenuItem.Name = "親フォルダへToolStripMenuItem"
		Me.親フォルダへToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
		Me.親フォルダへToolStripMenuItem.Text = "A: 親フォルダへ (Space)"
		'
		'ドライブ変更ToolStripMenuItem
		'
		Me.ドライブ変更ToolStripMenuItem.Name = "ドライブ変更ToolStripMenuItem"
		Me.ドライブ変更ToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
		Me.ドライブ変更ToolStripMenuItem.Text = "D: ドライブ変更"
		'
		'エクスプローラ_ToolStripMenuItem1
		'
		Me.エクスプローラ_ToolStripMenuItem1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.エクスプローラ_ToolStripMenuItem1.Name = "エクスプローラ_ToolStripMenuItem1"
		Me.エクスプローラ_ToolStripMenuItem1.Size = New System.Drawing.Size(208, 24)
		Me.エクスプローラ_ToolStripMenuItem1.Text = "E: エクスプローラで開く"
		'
		'参照_ToolStripMenuItem1
		'
		Me.参照_ToolStripMenuItem1.Name = "参照_ToolStripMenuItem1"
		Me.参照_ToolStripMenuItem1.Size = New System.Drawing.Size(208, 24)
		Me.参照_ToolStripMenuItem1.Text = "F: フォルダブラウザで選択"
		'
		'Cancel_ToolStripMenuItem1
		'
		Me.Cancel_ToolStripMenuItem1.Name = "Cancel_ToolStripMenuItem1"
		Me.Cancel_ToolStripMenuItem1.Size = New System.Drawing.Size(208, 24)
		Me.Cancel_ToolStripMenuItem1.Text = "C: キャンセル (Esc)"
		'
		'OK_ToolStripMenuItem
		'
		Me.OK_ToolStripMenuItem.Name = "OK_ToolStripMenuItem"
		Me.OK_ToolStripMenuItem.Size = New System.Drawing.Size(208, 24)
		Me.OK_ToolStripMenuItem.Text = "&S: 決定 (Ctrl+S)"
		'
		'Button親
		'
		Me.Button親.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button親.ForeColor = System.Drawing.Color.Black
		Me.Button親.Location = New System.Drawing.Point(48, 0)
		Me.Button親.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
		Me.Button親.Name = "Button親"
		Me.Button親.Size = New System.Drawing.Size(127, 28)
		Me.Button親.TabIndex = 2
		Me.Button親.TabStop = False
		Me.Button親.Text = "親 ←  (sp&ace)"
		Me.Button親.UseVisualStyleBackColor = True
		'
		'Button_Dirve
		'
		Me.Button_Dirve.Image = My.Resources.Resources.Hard_Disk_32x32
		Me.Button_Dirve.Location = New System.Drawing.Point(0, 0)
		Me.Button_Dirve.Margin = New System.Windows.Forms.Padding(2, 5, 2, 5)
		Me.Button_Dirve.Name = "Button_Dirve"
		Me.Button_Dirve.Size = New System.Drawing.Size(48, 28)
		Me.Button_Dirve.TabIndex = 6
		Me.Button_Dirve.TabStop = False
		Me.Button_Dirve.UseVisualStyleBackColor = True
		'
		'Form
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(176, 302)
		Me.ContextMenuStrip = Me.ContextMenuStrip1
		Me.Controls.Add(Me.Button_Dirve)
		Me.Controls.Add(Me.Button親)
		Me.Controls.Add(Me.ListBoxフォルダ)
		Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Form"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "フォルダ指定"
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents ListBoxフォルダ As System.Windows.Forms.ListBox
	Friend WithEvents Button親 As System.Windows.Forms.Button
	Friend WithEvents Button_Dirve As System.Windows.Forms.Button
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents 親フォルダへToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ドライブ変更ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents エクスプローラ_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents 参照_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Cancel_ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents OK_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
