<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMessageBox2D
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgMessageBox2D))
        Me.PNL_IMAGE = New System.Windows.Forms.Panel()
        Me.IMG_INFORMATION = New System.Windows.Forms.Label()
        Me.IMG_EXCLAMATION = New System.Windows.Forms.Label()
        Me.IMG_QUESTION = New System.Windows.Forms.Label()
        Me.IMG_ERROR = New System.Windows.Forms.Label()
        Me.PNL_BUTTON = New System.Windows.Forms.Panel()
        Me.PNL_BUTTON2 = New System.Windows.Forms.Panel()
        Me.FLP_BUTTON = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MNU_COPY_MESSAGE = New System.Windows.Forms.ToolStripMenuItem()
        Me.TXT_MSG = New System.Windows.Forms.TextBox()
        Me.PNL_IMAGE2 = New System.Windows.Forms.Panel()
        Me.PNL_TEXT = New System.Windows.Forms.Panel()
        Me.PNL_IMAGE.SuspendLayout()
        Me.PNL_BUTTON.SuspendLayout()
        Me.PNL_BUTTON2.SuspendLayout()
        Me.FLP_BUTTON.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.PNL_IMAGE2.SuspendLayout()
        Me.PNL_TEXT.SuspendLayout()
        Me.SuspendLayout()
        '
        'PNL_IMAGE
        '
        Me.PNL_IMAGE.AutoSize = True
        Me.PNL_IMAGE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PNL_IMAGE.Controls.Add(Me.IMG_INFORMATION)
        Me.PNL_IMAGE.Controls.Add(Me.IMG_EXCLAMATION)
        Me.PNL_IMAGE.Controls.Add(Me.IMG_QUESTION)
        Me.PNL_IMAGE.Controls.Add(Me.IMG_ERROR)
        Me.PNL_IMAGE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_IMAGE.Location = New System.Drawing.Point(0, 0)
        Me.PNL_IMAGE.Margin = New System.Windows.Forms.Padding(0)
        Me.PNL_IMAGE.MinimumSize = New System.Drawing.Size(60, 32)
        Me.PNL_IMAGE.Name = "PNL_IMAGE"
        Me.PNL_IMAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PNL_IMAGE.Size = New System.Drawing.Size(60, 454)
        Me.PNL_IMAGE.TabIndex = 2
        '
        'IMG_INFORMATION
        '
        Me.IMG_INFORMATION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IMG_INFORMATION.Image = CType(resources.GetObject("IMG_INFORMATION.Image"), System.Drawing.Image)
        Me.IMG_INFORMATION.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IMG_INFORMATION.Location = New System.Drawing.Point(0, 0)
        Me.IMG_INFORMATION.Name = "IMG_INFORMATION"
        Me.IMG_INFORMATION.Size = New System.Drawing.Size(60, 454)
        Me.IMG_INFORMATION.TabIndex = 3
        '
        'IMG_EXCLAMATION
        '
        Me.IMG_EXCLAMATION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IMG_EXCLAMATION.Image = CType(resources.GetObject("IMG_EXCLAMATION.Image"), System.Drawing.Image)
        Me.IMG_EXCLAMATION.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IMG_EXCLAMATION.Location = New System.Drawing.Point(0, 0)
        Me.IMG_EXCLAMATION.Margin = New System.Windows.Forms.Padding(0)
        Me.IMG_EXCLAMATION.Name = "IMG_EXCLAMATION"
        Me.IMG_EXCLAMATION.Size = New System.Drawing.Size(60, 454)
        Me.IMG_EXCLAMATION.TabIndex = 5
        Me.IMG_EXCLAMATION.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IMG_QUESTION
        '
        Me.IMG_QUESTION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IMG_QUESTION.Image = CType(resources.GetObject("IMG_QUESTION.Image"), System.Drawing.Image)
        Me.IMG_QUESTION.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IMG_QUESTION.Location = New System.Drawing.Point(0, 0)
        Me.IMG_QUESTION.Margin = New System.Windows.Forms.Padding(0)
        Me.IMG_QUESTION.Name = "IMG_QUESTION"
        Me.IMG_QUESTION.Size = New System.Drawing.Size(60, 454)
        Me.IMG_QUESTION.TabIndex = 4
        '
        'IMG_ERROR
        '
        Me.IMG_ERROR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IMG_ERROR.Image = CType(resources.GetObject("IMG_ERROR.Image"), System.Drawing.Image)
        Me.IMG_ERROR.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IMG_ERROR.Location = New System.Drawing.Point(0, 0)
        Me.IMG_ERROR.Margin = New System.Windows.Forms.Padding(0)
        Me.IMG_ERROR.Name = "IMG_ERROR"
        Me.IMG_ERROR.Size = New System.Drawing.Size(60, 454)
        Me.IMG_ERROR.TabIndex = 2
        '
        'PNL_BUTTON
        '
        Me.PNL_BUTTON.AutoSize = True
        Me.PNL_BUTTON.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PNL_BUTTON.Controls.Add(Me.PNL_BUTTON2)
        Me.PNL_BUTTON.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PNL_BUTTON.Location = New System.Drawing.Point(0, 454)
        Me.PNL_BUTTON.Margin = New System.Windows.Forms.Padding(0)
        Me.PNL_BUTTON.MaximumSize = New System.Drawing.Size(0, 57)
        Me.PNL_BUTTON.MinimumSize = New System.Drawing.Size(0, 57)
        Me.PNL_BUTTON.Name = "PNL_BUTTON"
        Me.PNL_BUTTON.Size = New System.Drawing.Size(634, 57)
        Me.PNL_BUTTON.TabIndex = 2
        '
        'PNL_BUTTON2
        '
        Me.PNL_BUTTON2.AutoSize = True
        Me.PNL_BUTTON2.Controls.Add(Me.FLP_BUTTON)
        Me.PNL_BUTTON2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PNL_BUTTON2.Location = New System.Drawing.Point(302, 0)
        Me.PNL_BUTTON2.Margin = New System.Windows.Forms.Padding(0)
        Me.PNL_BUTTON2.Name = "PNL_BUTTON2"
        Me.PNL_BUTTON2.Size = New System.Drawing.Size(332, 57)
        Me.PNL_BUTTON2.TabIndex = 1
        '
        'FLP_BUTTON
        '
        Me.FLP_BUTTON.AutoSize = True
        Me.FLP_BUTTON.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FLP_BUTTON.Controls.Add(Me.Button1)
        Me.FLP_BUTTON.Controls.Add(Me.Button2)
        Me.FLP_BUTTON.Controls.Add(Me.Button3)
        Me.FLP_BUTTON.Location = New System.Drawing.Point(49, 10)
        Me.FLP_BUTTON.Margin = New System.Windows.Forms.Padding(0, 10, 10, 0)
        Me.FLP_BUTTON.MaximumSize = New System.Drawing.Size(273, 36)
        Me.FLP_BUTTON.MinimumSize = New System.Drawing.Size(90, 36)
        Me.FLP_BUTTON.Name = "FLP_BUTTON"
        Me.FLP_BUTTON.Size = New System.Drawing.Size(273, 36)
        Me.FLP_BUTTON.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.GhostWhite
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.MinimumSize = New System.Drawing.Size(85, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.GhostWhite
        Me.Button2.Location = New System.Drawing.Point(94, 3)
        Me.Button2.MinimumSize = New System.Drawing.Size(85, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 30)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.Color.GhostWhite
        Me.Button3.Location = New System.Drawing.Point(185, 3)
        Me.Button3.MinimumSize = New System.Drawing.Size(85, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 30)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MNU_COPY_MESSAGE})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(232, 26)
        '
        'MNU_COPY_MESSAGE
        '
        Me.MNU_COPY_MESSAGE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MNU_COPY_MESSAGE.Name = "MNU_COPY_MESSAGE"
        Me.MNU_COPY_MESSAGE.Size = New System.Drawing.Size(231, 22)
        Me.MNU_COPY_MESSAGE.Text = "メッセージ(テキスト全文)をコピー(&C)"
        '
        'TXT_MSG
        '
        Me.TXT_MSG.BackColor = System.Drawing.Color.White
        Me.TXT_MSG.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TXT_MSG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TXT_MSG.Location = New System.Drawing.Point(3, 10)
        Me.TXT_MSG.Margin = New System.Windows.Forms.Padding(0)
        Me.TXT_MSG.Multiline = True
        Me.TXT_MSG.Name = "TXT_MSG"
        Me.TXT_MSG.ReadOnly = True
        Me.TXT_MSG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TXT_MSG.Size = New System.Drawing.Size(565, 434)
        Me.TXT_MSG.TabIndex = 3
        Me.TXT_MSG.TabStop = False
        '
        'PNL_IMAGE2
        '
        Me.PNL_IMAGE2.Controls.Add(Me.PNL_IMAGE)
        Me.PNL_IMAGE2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PNL_IMAGE2.Location = New System.Drawing.Point(0, 0)
        Me.PNL_IMAGE2.MaximumSize = New System.Drawing.Size(60, 0)
        Me.PNL_IMAGE2.MinimumSize = New System.Drawing.Size(60, 0)
        Me.PNL_IMAGE2.Name = "PNL_IMAGE2"
        Me.PNL_IMAGE2.Size = New System.Drawing.Size(60, 454)
        Me.PNL_IMAGE2.TabIndex = 4
        '
        'PNL_TEXT
        '
        Me.PNL_TEXT.Controls.Add(Me.TXT_MSG)
        Me.PNL_TEXT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_TEXT.Location = New System.Drawing.Point(60, 0)
        Me.PNL_TEXT.Name = "PNL_TEXT"
        Me.PNL_TEXT.Padding = New System.Windows.Forms.Padding(3, 10, 6, 10)
        Me.PNL_TEXT.Size = New System.Drawing.Size(574, 454)
        Me.PNL_TEXT.TabIndex = 5
        '
        'dlgMessageBox2D
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(634, 511)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.PNL_TEXT)
        Me.Controls.Add(Me.PNL_IMAGE2)
        Me.Controls.Add(Me.PNL_BUTTON)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 768)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 250)
        Me.Name = "dlgMessageBox2D"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.PNL_IMAGE.ResumeLayout(False)
        Me.PNL_BUTTON.ResumeLayout(False)
        Me.PNL_BUTTON.PerformLayout()
        Me.PNL_BUTTON2.ResumeLayout(False)
        Me.PNL_BUTTON2.PerformLayout()
        Me.FLP_BUTTON.ResumeLayout(False)
        Me.FLP_BUTTON.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.PNL_IMAGE2.ResumeLayout(False)
        Me.PNL_IMAGE2.PerformLayout()
        Me.PNL_TEXT.ResumeLayout(False)
        Me.PNL_TEXT.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FLP_BUTTON As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PNL_BUTTON As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MNU_COPY_MESSAGE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TXT_MSG As System.Windows.Forms.TextBox
    Friend WithEvents PNL_IMAGE2 As System.Windows.Forms.Panel
    Friend WithEvents PNL_TEXT As System.Windows.Forms.Panel
    Friend WithEvents PNL_BUTTON2 As System.Windows.Forms.Panel
    Public WithEvents Button1 As Button
    Public WithEvents Button2 As Button
    Public WithEvents Button3 As Button
    Public WithEvents PNL_IMAGE As Panel
    Public WithEvents IMG_EXCLAMATION As Label
    Public WithEvents IMG_QUESTION As Label
    Public WithEvents IMG_INFORMATION As Label
    Public WithEvents IMG_ERROR As Label
End Class
