<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVBTextCopyTool1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVBTextCopyTool1))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MNU_CLEAR_ALL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_RESET_COPY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_TOPMOST = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_CHANGE_POS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_CHANGE_MAX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_EXPORT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_IMPORT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_HELP = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.STS_GUIDE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TXT_CLIPBOARD = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 0)
        Me.Panel1.Size = New System.Drawing.Size(691, 22)
        Me.Panel1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(410, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "現在のクリップボードの内容(テキストがコピーされている場合のみ表示されます)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.MenuStrip1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MNU_CLEAR_ALL, Me.MNU_RESET_COPY, Me.MNU_TOPMOST, Me.MNU_CHANGE_POS, Me.MNU_CHANGE_MAX, Me.MNU_EXPORT, Me.MNU_IMPORT, Me.MNU_HELP})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(691, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MNU_CLEAR_ALL
        '
        Me.MNU_CLEAR_ALL.ForeColor = System.Drawing.Color.Red
        Me.MNU_CLEAR_ALL.Name = "MNU_CLEAR_ALL"
        Me.MNU_CLEAR_ALL.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_CLEAR_ALL.Size = New System.Drawing.Size(68, 20)
        Me.MNU_CLEAR_ALL.Text = "全消去(&X)"
        Me.MNU_CLEAR_ALL.ToolTipText = "[前消去]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在の登録内容を全てクリアします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MNU_RESET_COPY
        '
        Me.MNU_RESET_COPY.Name = "MNU_RESET_COPY"
        Me.MNU_RESET_COPY.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_RESET_COPY.Size = New System.Drawing.Size(89, 20)
        Me.MNU_RESET_COPY.Text = "コピー解除(&R)"
        Me.MNU_RESET_COPY.ToolTipText = "[コピー解除]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在のクリップボードの内容をクリアします。"
        '
        'MNU_TOPMOST
        '
        Me.MNU_TOPMOST.Name = "MNU_TOPMOST"
        Me.MNU_TOPMOST.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_TOPMOST.Size = New System.Drawing.Size(103, 20)
        Me.MNU_TOPMOST.Text = g_cnsMenuTopMost
        Me.MNU_TOPMOST.ToolTipText = "[最前面に表示]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "本ウィンドウを最前面に表示させます。"
        '
        'MNU_CHANGE_POS
        '
        Me.MNU_CHANGE_POS.Name = "MNU_CHANGE_POS"
        Me.MNU_CHANGE_POS.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_CHANGE_POS.Size = New System.Drawing.Size(80, 20)
        Me.MNU_CHANGE_POS.Text = "配置変更(&P)"
        Me.MNU_CHANGE_POS.ToolTipText = "[配置変更]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録されている内容をそのままにして配置(番号)を移動できます。"
        '
        'MNU_CHANGE_MAX
        '
        Me.MNU_CHANGE_MAX.Name = "MNU_CHANGE_MAX"
        Me.MNU_CHANGE_MAX.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_CHANGE_MAX.Size = New System.Drawing.Size(105, 20)
        Me.MNU_CHANGE_MAX.Text = "登録件数変更(&C)"
        Me.MNU_CHANGE_MAX.ToolTipText = "[登録件数変更]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "最大登録件数を10～100件の間で変更できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "この変更を行な" & _
            "う場合は「テキストコピーツール」は一旦閉じられます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "また、最大登録件数を以前より減らした場合は新しい最大登録件数より" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "大きい番号に登録されて" & _
            "いた内容は削除されます。"
        '
        'MNU_EXPORT
        '
        Me.MNU_EXPORT.Name = "MNU_EXPORT"
        Me.MNU_EXPORT.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_EXPORT.Size = New System.Drawing.Size(80, 20)
        Me.MNU_EXPORT.Text = "エクスポート"
        Me.MNU_EXPORT.ToolTipText = "[エクスポート]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在の登録内容をファイル名を指定して外部ファイルに出力させます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "出力させたファイルは必要に応じて「インポート」メニューで取り込むことができます。"
        '
        'MNU_IMPORT
        '
        Me.MNU_IMPORT.Name = "MNU_IMPORT"
        Me.MNU_IMPORT.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_IMPORT.Size = New System.Drawing.Size(68, 20)
        Me.MNU_IMPORT.Text = "インポート"
        Me.MNU_IMPORT.ToolTipText = "[インポート]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「エクスポート」メニューで外部ファイルに出力させてあったものを本画面に復旧させます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実行する場合は現在表示されている内容は消去されますので、保存の必要がある場合は別のファイル名で「エクスポート」させておいて下さい。"
        '
        'MNU_HELP
        '
        Me.MNU_HELP.Name = "MNU_HELP"
        Me.MNU_HELP.Overflow = System.Windows.Forms.ToolStripItemOverflow.AsNeeded
        Me.MNU_HELP.Size = New System.Drawing.Size(81, 20)
        Me.MNU_HELP.Text = "概要説明(&H)"
        Me.MNU_HELP.ToolTipText = "[概要説明]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "概要説明テキストを表示します。"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.StatusStrip1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STS_GUIDE})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 604)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(691, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'STS_GUIDE
        '
        Me.STS_GUIDE.Name = "STS_GUIDE"
        Me.STS_GUIDE.Size = New System.Drawing.Size(308, 17)
        Me.STS_GUIDE.Text = "テキストボックスをダブルクリックして内容を登録して下さい。"
        '
        'TXT_CLIPBOARD
        '
        Me.TXT_CLIPBOARD.BackColor = System.Drawing.Color.LightYellow
        Me.TXT_CLIPBOARD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXT_CLIPBOARD.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT_CLIPBOARD.Location = New System.Drawing.Point(4, 0)
        Me.TXT_CLIPBOARD.MaxLength = 0
        Me.TXT_CLIPBOARD.Multiline = True
        Me.TXT_CLIPBOARD.Name = "TXT_CLIPBOARD"
        Me.TXT_CLIPBOARD.ReadOnly = True
        Me.TXT_CLIPBOARD.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TXT_CLIPBOARD.Size = New System.Drawing.Size(683, 97)
        Me.TXT_CLIPBOARD.TabIndex = 0
        Me.TXT_CLIPBOARD.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TXT_CLIPBOARD, "クリップボードビューワ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(テキストがコピーされている場合のみ表示されます)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 46)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TXT_CLIPBOARD)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(4, 0, 4, 2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.SplitContainer1.Size = New System.Drawing.Size(691, 558)
        Me.SplitContainer1.SplitterDistance = 99
        Me.SplitContainer1.SplitterWidth = 2
        Me.SplitContainer1.TabIndex = 0
        '
        'frmVBTextCopyTool1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(691, 626)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(716, 1500)
        Me.MinimumSize = New System.Drawing.Size(470, 410)
        Me.Name = "frmVBTextCopyTool1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "テキストコピーツール"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MNU_RESET_COPY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNU_CLEAR_ALL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNU_HELP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents STS_GUIDE As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MNU_TOPMOST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT_CLIPBOARD As System.Windows.Forms.TextBox
    Friend WithEvents MNU_CHANGE_POS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNU_CHANGE_MAX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNU_EXPORT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNU_IMPORT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

End Class
