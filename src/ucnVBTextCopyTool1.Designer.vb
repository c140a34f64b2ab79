<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucnVBTextCopyTool1
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.BTN_COPY = New System.Windows.Forms.Button()
        Me.LBL_TITLE = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMS_UPDATE = New System.Windows.Forms.ToolStripMenuItem()
        Me.LBL_LABEL = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTN_COPY
        '
        Me.BTN_COPY.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTN_COPY.ForeColor = System.Drawing.Color.Blue
        Me.BTN_COPY.Location = New System.Drawing.Point(0, 0)
        Me.BTN_COPY.Name = "BTN_COPY"
        Me.BTN_COPY.Size = New System.Drawing.Size(57, 23)
        Me.BTN_COPY.TabIndex = 22
        Me.BTN_COPY.Tag = "0"
        Me.BTN_COPY.Text = "⇒コピー"
        Me.BTN_COPY.UseVisualStyleBackColor = True
        Me.BTN_COPY.Visible = False
        '
        'LBL_TITLE
        '
        Me.LBL_TITLE.BackColor = System.Drawing.Color.White
        Me.LBL_TITLE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBL_TITLE.ContextMenuStrip = Me.ContextMenuStrip1
        Me.LBL_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LBL_TITLE.Location = New System.Drawing.Point(77, 1)
        Me.LBL_TITLE.Margin = New System.Windows.Forms.Padding(0)
        Me.LBL_TITLE.Name = "LBL_TITLE"
        Me.LBL_TITLE.Size = New System.Drawing.Size(600, 20)
        Me.LBL_TITLE.TabIndex = 23
        Me.LBL_TITLE.Tag = "0"
        Me.LBL_TITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMS_UPDATE})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(86, 26)
        '
        'CMS_UPDATE
        '
        Me.CMS_UPDATE.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CMS_UPDATE.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CMS_UPDATE.Name = "CMS_UPDATE"
        Me.CMS_UPDATE.Size = New System.Drawing.Size(85, 22)
        Me.CMS_UPDATE.Text = "編集(&U)"
        Me.CMS_UPDATE.ToolTipText = "[編集]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "登録内容を変更します。"
        '
        'LBL_LABEL
        '
        Me.LBL_LABEL.AutoSize = True
        Me.LBL_LABEL.ForeColor = System.Drawing.Color.Green
        Me.LBL_LABEL.Location = New System.Drawing.Point(58, 5)
        Me.LBL_LABEL.Name = "LBL_LABEL"
        Me.LBL_LABEL.Size = New System.Drawing.Size(17, 12)
        Me.LBL_LABEL.TabIndex = 24
        Me.LBL_LABEL.Text = "01"
        '
        'ucnVBTextCopyTool1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Controls.Add(Me.BTN_COPY)
        Me.Controls.Add(Me.LBL_TITLE)
        Me.Controls.Add(Me.LBL_LABEL)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "ucnVBTextCopyTool1"
        Me.Size = New System.Drawing.Size(678, 23)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BTN_COPY As System.Windows.Forms.Button
    Friend WithEvents LBL_TITLE As System.Windows.Forms.Label
    Friend WithEvents LBL_LABEL As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMS_UPDATE As System.Windows.Forms.ToolStripMenuItem

End Class
