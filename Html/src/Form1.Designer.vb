<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label同期領域 = New System.Windows.Forms.Label()
        Me.Button転写実行 = New System.Windows.Forms.Button()
        Me.Msg = New System.Windows.Forms.Label()
        Me.Buttonショートカット作成 = New System.Windows.Forms.Button()
        Me.ListBoxMsg = New System.Windows.Forms.ListBox()
        Me.TextBoxMsg = New System.Windows.Forms.TextBox()
        Me.ListBox領域名 = New System.Windows.Forms.ListBox()
        Me.Button手本ファイル = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button対象フォルダ = New System.Windows.Forms.Button()
        Me.Button_charset = New System.Windows.Forms.Button()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.Help = New System.Windows.Forms.Button()
        Me.定義BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button領域指定タグ入力補助 = New System.Windows.Forms.Button()
        Me.CheckBoxサブフォルダも対象 = New System.Windows.Forms.CheckBox()
        Me.ComboBox_charset = New System.Windows.Forms.ComboBox()
        Me.ComboBox手本ファイル = New System.Windows.Forms.ComboBox()
        Me.TextBox対象フォルダ = New System.Windows.Forms.TextBox()
        Me.Button_Folder参照 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.定義BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label同期領域
        '
        Me.Label同期領域.AutoSize = True
        Me.Label同期領域.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label同期領域.Location = New System.Drawing.Point(96, 164)
        Me.Label同期領域.Name = "Label同期領域"
        Me.Label同期領域.Size = New System.Drawing.Size(85, 23)
        Me.Label同期領域.TabIndex = 5
        Me.Label同期領域.Text = "同期領域名"
        '
        'Button転写実行
        '
        Me.Button転写実行.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button転写実行.Location = New System.Drawing.Point(408, 128)
        Me.Button転写実行.Name = "Button転写実行"
        Me.Button転写実行.Size = New System.Drawing.Size(120, 36)
        Me.Button転写実行.TabIndex = 0
        Me.Button転写実行.Text = "転写実行"
        Me.Button転写実行.UseVisualStyleBackColor = True
        '
        'Msg
        '
        Me.Msg.AutoSize = True
        Me.Msg.Location = New System.Drawing.Point(24, 344)
        Me.Msg.Name = "Msg"
        Me.Msg.Size = New System.Drawing.Size(15, 23)
        Me.Msg.TabIndex = 8
        Me.Msg.Text = " "
        '
        'Buttonショートカット作成
        '
        Me.Buttonショートカット作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Buttonショートカット作成.Font = New System.Drawing.Font("Meiryo UI", 7.8!)
        Me.Buttonショートカット作成.Location = New System.Drawing.Point(8, 501)
        Me.Buttonショートカット作成.Name = "Buttonショートカット作成"
        Me.Buttonショートカット作成.Size = New System.Drawing.Size(160, 28)
        Me.Buttonショートカット作成.TabIndex = 10
        Me.Buttonショートカット作成.Text = "ショートカット作成"
        Me.Buttonショートカット作成.UseVisualStyleBackColor = True
        '
        'ListBoxMsg
        '
        Me.ListBoxMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxMsg.FormattingEnabled = True
        Me.ListBoxMsg.IntegralHeight = False
        Me.ListBoxMsg.ItemHeight = 23
        Me.ListBoxMsg.Location = New System.Drawing.Point(0, 0)
        Me.ListBoxMsg.Name = "ListBoxMsg"
        Me.ListBoxMsg.Size = New System.Drawing.Size(268, 109)
        Me.ListBoxMsg.TabIndex = 13
        '
        'TextBoxMsg
        '
        Me.TextBoxMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxMsg.Location = New System.Drawing.Point(0, 0)
        Me.TextBoxMsg.Multiline = True
        Me.TextBoxMsg.Name = "TextBoxMsg"
        Me.TextBoxMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxMsg.Size = New System.Drawing.Size(544, 192)
        Me.TextBoxMsg.TabIndex = 16
        '
        'ListBox領域名
        '
        Me.ListBox領域名.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox領域名.FormattingEnabled = True
        Me.ListBox領域名.IntegralHeight = False
        Me.ListBox領域名.ItemHeight = 23
        Me.ListBox領域名.Location = New System.Drawing.Point(0, 0)
        Me.ListBox領域名.Name = "ListBox領域名"
        Me.ListBox領域名.Size = New System.Drawing.Size(272, 109)
        Me.ListBox領域名.TabIndex = 17
        '
        'Button手本ファイル
        '
        Me.Button手本ファイル.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button手本ファイル.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button手本ファイル.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button手本ファイル.Font = New System.Drawing.Font("Meiryo UI", 7.8!)
        Me.Button手本ファイル.Location = New System.Drawing.Point(0, 80)
        Me.Button手本ファイル.Name = "Button手本ファイル"
        Me.Button手本ファイル.Size = New System.Drawing.Size(96, 32)
        Me.Button手本ファイル.TabIndex = 18
        Me.Button手本ファイル.Text = "手本ファイル:"
        Me.ToolTip1.SetToolTip(Me.Button手本ファイル, "ブラウザ起動")
        Me.Button手本ファイル.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 188)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBoxMsg)
        Me.SplitContainer1.Size = New System.Drawing.Size(544, 305)
        Me.SplitContainer1.SplitterDistance = 109
        Me.SplitContainer1.TabIndex = 21
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ListBox領域名)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.ListBoxMsg)
        Me.SplitContainer2.Size = New System.Drawing.Size(544, 109)
        Me.SplitContainer2.SplitterDistance = 272
        Me.SplitContainer2.TabIndex = 0
        '
        'Button対象フォルダ
        '
        Me.Button対象フォルダ.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button対象フォルダ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button対象フォルダ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button対象フォルダ.Font = New System.Drawing.Font("Meiryo UI", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button対象フォルダ.Location = New System.Drawing.Point(0, 8)
        Me.Button対象フォルダ.Name = "Button対象フォルダ"
        Me.Button対象フォルダ.Size = New System.Drawing.Size(96, 28)
        Me.Button対象フォルダ.TabIndex = 22
        Me.Button対象フォルダ.Text = "対象フォルダ:"
        Me.ToolTip1.SetToolTip(Me.Button対象フォルダ, "エクスプローラ起動")
        Me.Button対象フォルダ.UseVisualStyleBackColor = True
        '
        'Button_charset
        '
        Me.Button_charset.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.Button_charset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_charset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_charset.Font = New System.Drawing.Font("Meiryo UI", 7.8!)
        Me.Button_charset.Location = New System.Drawing.Point(0, 124)
        Me.Button_charset.Name = "Button_charset"
        Me.Button_charset.Size = New System.Drawing.Size(96, 32)
        Me.Button_charset.TabIndex = 39
        Me.Button_charset.Text = "文字コード:"
        Me.ToolTip1.SetToolTip(Me.Button_charset, "ブラウザ起動")
        Me.Button_charset.UseVisualStyleBackColor = True
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'Help
        '
        Me.Help.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Help.FlatAppearance.BorderSize = 0
        Me.Help.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Help.Image = My.Resources.Resources.Help_24x24
        Me.Help.Location = New System.Drawing.Point(522, 505)
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(27, 23)
        Me.Help.TabIndex = 37
        Me.Help.Text = " "
        Me.Help.UseVisualStyleBackColor = True
        '
        'Button領域指定タグ入力補助
        '
        Me.Button領域指定タグ入力補助.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button領域指定タグ入力補助.Font = New System.Drawing.Font("Meiryo UI", 7.8!)
        Me.Button領域指定タグ入力補助.Location = New System.Drawing.Point(176, 501)
        Me.Button領域指定タグ入力補助.Name = "Button領域指定タグ入力補助"
        Me.Button領域指定タグ入力補助.Size = New System.Drawing.Size(176, 28)
        Me.Button領域指定タグ入力補助.TabIndex = 40
        Me.Button領域指定タグ入力補助.Text = "領域指定タグ入力補助"
        Me.Button領域指定タグ入力補助.UseVisualStyleBackColor = True
        '
        'CheckBoxサブフォルダも対象
        '
        Me.CheckBoxサブフォルダも対象.AutoSize = True
        Me.CheckBoxサブフォルダも対象.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBoxサブフォルダも対象.Location = New System.Drawing.Point(96, 44)
        Me.CheckBoxサブフォルダも対象.Name = "CheckBoxサブフォルダも対象"
        Me.CheckBoxサブフォルダも対象.Size = New System.Drawing.Size(138, 23)
        Me.CheckBoxサブフォルダも対象.TabIndex = 41
        Me.CheckBoxサブフォルダも対象.Text = "サブフォルダも対象"
        Me.CheckBoxサブフォルダも対象.UseVisualStyleBackColor = True
        '
        'ComboBox_charset
        '
        Me.ComboBox_charset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox_charset.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "charset", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox_charset.FormattingEnabled = True
        Me.ComboBox_charset.Items.AddRange(New Object() {"Shift_JIS", "euc-jp", "UTF-8", "ISO-2022-JP"})
        Me.ComboBox_charset.Location = New System.Drawing.Point(96, 124)
        Me.ComboBox_charset.Name = "ComboBox_charset"
        Me.ComboBox_charset.Size = New System.Drawing.Size(149, 31)
        Me.ComboBox_charset.TabIndex = 38
        Me.ComboBox_charset.Text = My.MySettings.Default.charset
        '
        'ComboBox手本ファイル
        '
        Me.ComboBox手本ファイル.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox手本ファイル.FormattingEnabled = True
        Me.ComboBox手本ファイル.Location = New System.Drawing.Point(96, 80)
        Me.ComboBox手本ファイル.Name = "ComboBox手本ファイル"
        Me.ComboBox手本ファイル.Size = New System.Drawing.Size(253, 31)
        Me.ComboBox手本ファイル.TabIndex = 12
        '
        'TextBox対象フォルダ
        '
        Me.TextBox対象フォルダ.AllowDrop = True
        Me.TextBox対象フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox対象フォルダ.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "対象フォルダ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox対象フォルダ.Font = New System.Drawing.Font("Meiryo UI", 7.8!)
        Me.TextBox対象フォルダ.Location = New System.Drawing.Point(96, 8)
        Me.TextBox対象フォルダ.Name = "TextBox対象フォルダ"
        Me.TextBox対象フォルダ.Size = New System.Drawing.Size(408, 24)
        Me.TextBox対象フォルダ.TabIndex = 2
        Me.TextBox対象フォルダ.Text = My.MySettings.Default.対象フォルダ
        '
        'Button_Folder参照
        '
        Me.Button_Folder参照.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Folder参照.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_Folder参照.Location = New System.Drawing.Point(504, 7)
        Me.Button_Folder参照.Name = "Button_Folder参照"
        Me.Button_Folder参照.Size = New System.Drawing.Size(48, 28)
        Me.Button_Folder参照.TabIndex = 42
        Me.Button_Folder参照.Text = "参照"
        Me.Button_Folder参照.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(562, 534)
        Me.Controls.Add(Me.Button_Folder参照)
        Me.Controls.Add(Me.CheckBoxサブフォルダも対象)
        Me.Controls.Add(Me.Button領域指定タグ入力補助)
        Me.Controls.Add(Me.Button_charset)
        Me.Controls.Add(Me.ComboBox_charset)
        Me.Controls.Add(Me.Help)
        Me.Controls.Add(Me.Button対象フォルダ)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Button手本ファイル)
        Me.Controls.Add(Me.ComboBox手本ファイル)
        Me.Controls.Add(Me.Buttonショートカット作成)
        Me.Controls.Add(Me.Msg)
        Me.Controls.Add(Me.Button転写実行)
        Me.Controls.Add(Me.TextBox対象フォルダ)
        Me.Controls.Add(Me.Label同期領域)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Form1"
        Me.Text = "Html部分転写"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.定義BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox対象フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents Label同期領域 As System.Windows.Forms.Label
    Friend WithEvents Button転写実行 As System.Windows.Forms.Button
    Friend WithEvents Msg As System.Windows.Forms.Label
    Friend WithEvents Buttonショートカット作成 As System.Windows.Forms.Button
    Friend WithEvents 定義BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents ComboBox手本ファイル As System.Windows.Forms.ComboBox
    Friend WithEvents ListBoxMsg As System.Windows.Forms.ListBox
    Friend WithEvents TextBoxMsg As System.Windows.Forms.TextBox
    Friend WithEvents ListBox領域名 As System.Windows.Forms.ListBox
    Friend WithEvents Button手本ファイル As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button対象フォルダ As System.Windows.Forms.Button
    Friend WithEvents Help As System.Windows.Forms.Button
    Friend WithEvents FileSystemWatcher1 As System.IO.FileSystemWatcher
    Friend WithEvents Button_charset As System.Windows.Forms.Button
    Friend WithEvents ComboBox_charset As System.Windows.Forms.ComboBox
    Friend WithEvents Button領域指定タグ入力補助 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxサブフォルダも対象 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Folder参照 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
