<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgVBTextCopyTool1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgVBTextCopyTool1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MNU_CLEAR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_RULER = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_ROW_INS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MNU_ROW_DEL = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.STS_GUIDE = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PNL_TOP = New System.Windows.Forms.Panel()
        Me.TXT_TITLE = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PNL_MID = New System.Windows.Forms.Panel()
        Me.TXT_BODY = New System.Windows.Forms.TextBox()
        Me.PNL_BOT = New System.Windows.Forms.Panel()
        Me.BTN_CANCEL = New System.Windows.Forms.Button()
        Me.BTN_OK = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PNL_TOP.SuspendLayout()
        Me.PNL_MID.SuspendLayout()
        Me.PNL_BOT.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.MenuStrip1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MNU_CLEAR, Me.MNU_RULER, Me.MNU_ROW_INS, Me.MNU_ROW_DEL})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(722, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MNU_CLEAR
        '
        Me.MNU_CLEAR.Name = "MNU_CLEAR"
        Me.MNU_CLEAR.Size = New System.Drawing.Size(57, 20)
        Me.MNU_CLEAR.Text = "消去(&C)"
        Me.MNU_CLEAR.ToolTipText = "[消去]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "表示中のタイトルをリストから消去します。"
        '
        'MNU_RULER
        '
        Me.MNU_RULER.Name = "MNU_RULER"
        Me.MNU_RULER.Size = New System.Drawing.Size(79, 20)
        Me.MNU_RULER.Text = "ルーラー(&R)"
        Me.MNU_RULER.ToolTipText = "[ルーラー]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ルーラーを先頭行に表示させます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "不要になっ" & _
    "た段階で行削除させて下さい。"
        '
        'MNU_ROW_INS
        '
        Me.MNU_ROW_INS.Name = "MNU_ROW_INS"
        Me.MNU_ROW_INS.Size = New System.Drawing.Size(68, 20)
        Me.MNU_ROW_INS.Text = "No.挿入(&I)"
        Me.MNU_ROW_INS.ToolTipText = "[No.挿入]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在の№のところに1行挿入を行な" & _
    "います。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "一番最後の登録内容は失われます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MNU_ROW_DEL
        '
        Me.MNU_ROW_DEL.Name = "MNU_ROW_DEL"
        Me.MNU_ROW_DEL.Size = New System.Drawing.Size(73, 20)
        Me.MNU_ROW_DEL.Text = "No.削除(&D)"
        Me.MNU_ROW_DEL.ToolTipText = "[No.削除]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在の№の削除して前詰めを行ない" & _
    "ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "現在の№の登録内容は失われます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.StatusStrip1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.STS_GUIDE})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(722, 22)
        Me.StatusStrip1.TabIndex = 12
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'STS_GUIDE
        '
        Me.STS_GUIDE.Name = "STS_GUIDE"
        Me.STS_GUIDE.Size = New System.Drawing.Size(218, 17)
        Me.STS_GUIDE.Text = "画面右下の「登録」ボタンで登録されます。"
        '
        'PNL_TOP
        '
        Me.PNL_TOP.Controls.Add(Me.TXT_TITLE)
        Me.PNL_TOP.Controls.Add(Me.Label1)
        Me.PNL_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PNL_TOP.Location = New System.Drawing.Point(0, 24)
        Me.PNL_TOP.Name = "PNL_TOP"
        Me.PNL_TOP.Padding = New System.Windows.Forms.Padding(2)
        Me.PNL_TOP.Size = New System.Drawing.Size(722, 23)
        Me.PNL_TOP.TabIndex = 0
        '
        'TXT_TITLE
        '
        Me.TXT_TITLE.BackColor = System.Drawing.Color.White
        Me.TXT_TITLE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXT_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT_TITLE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TXT_TITLE.Location = New System.Drawing.Point(49, 2)
        Me.TXT_TITLE.Name = "TXT_TITLE"
        Me.TXT_TITLE.Size = New System.Drawing.Size(671, 20)
        Me.TXT_TITLE.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "タイトル"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PNL_MID
        '
        Me.PNL_MID.Controls.Add(Me.TXT_BODY)
        Me.PNL_MID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_MID.Location = New System.Drawing.Point(0, 47)
        Me.PNL_MID.Name = "PNL_MID"
        Me.PNL_MID.Padding = New System.Windows.Forms.Padding(2)
        Me.PNL_MID.Size = New System.Drawing.Size(722, 499)
        Me.PNL_MID.TabIndex = 1
        '
        'TXT_BODY
        '
        Me.TXT_BODY.BackColor = System.Drawing.Color.White
        Me.TXT_BODY.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXT_BODY.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TXT_BODY.Location = New System.Drawing.Point(2, 2)
        Me.TXT_BODY.Multiline = True
        Me.TXT_BODY.Name = "TXT_BODY"
        Me.TXT_BODY.Size = New System.Drawing.Size(718, 495)
        Me.TXT_BODY.TabIndex = 0
        '
        'PNL_BOT
        '
        Me.PNL_BOT.Controls.Add(Me.BTN_CANCEL)
        Me.PNL_BOT.Controls.Add(Me.BTN_OK)
        Me.PNL_BOT.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PNL_BOT.Location = New System.Drawing.Point(0, 546)
        Me.PNL_BOT.Name = "PNL_BOT"
        Me.PNL_BOT.Padding = New System.Windows.Forms.Padding(0, 2, 3, 2)
        Me.PNL_BOT.Size = New System.Drawing.Size(722, 32)
        Me.PNL_BOT.TabIndex = 3
        '
        'BTN_CANCEL
        '
        Me.BTN_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTN_CANCEL.Location = New System.Drawing.Point(0, 0)
        Me.BTN_CANCEL.Name = "BTN_CANCEL"
        Me.BTN_CANCEL.Size = New System.Drawing.Size(0, 0)
        Me.BTN_CANCEL.TabIndex = 1
        Me.BTN_CANCEL.TabStop = False
        Me.BTN_CANCEL.Text = "Cancel"
        Me.BTN_CANCEL.UseVisualStyleBackColor = True
        '
        'BTN_OK
        '
        Me.BTN_OK.Dock = System.Windows.Forms.DockStyle.Right
        Me.BTN_OK.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTN_OK.ForeColor = System.Drawing.Color.Red
        Me.BTN_OK.Location = New System.Drawing.Point(603, 2)
        Me.BTN_OK.Name = "BTN_OK"
        Me.BTN_OK.Size = New System.Drawing.Size(116, 28)
        Me.BTN_OK.TabIndex = 0
        Me.BTN_OK.Text = "登録"
        Me.BTN_OK.UseVisualStyleBackColor = True
        '
        'dlgVBTextCopyTool1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CancelButton = Me.BTN_CANCEL
        Me.ClientSize = New System.Drawing.Size(722, 600)
        Me.Controls.Add(Me.PNL_MID)
        Me.Controls.Add(Me.PNL_BOT)
        Me.Controls.Add(Me.PNL_TOP)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(620, 300)
        Me.Name = "dlgVBTextCopyTool1"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "テキストコピーツール"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PNL_TOP.ResumeLayout(False)
        Me.PNL_TOP.PerformLayout()
        Me.PNL_MID.ResumeLayout(False)
        Me.PNL_MID.PerformLayout()
        Me.PNL_BOT.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MNU_CLEAR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents PNL_TOP As System.Windows.Forms.Panel
    Friend WithEvents TXT_TITLE As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PNL_MID As System.Windows.Forms.Panel
    Friend WithEvents PNL_BOT As System.Windows.Forms.Panel
    Friend WithEvents TXT_BODY As System.Windows.Forms.TextBox
    Friend WithEvents BTN_OK As System.Windows.Forms.Button
    Friend WithEvents STS_GUIDE As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MNU_RULER As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BTN_CANCEL As System.Windows.Forms.Button
    Friend WithEvents MNU_ROW_INS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MNU_ROW_DEL As System.Windows.Forms.ToolStripMenuItem
End Class
