<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMessageBox2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgMessageBox2))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.LBL_MSG = New System.Windows.Forms.Label()
        Me.PNL_IMAGE = New System.Windows.Forms.Panel()
        Me.IMG_EXCLAMATION = New System.Windows.Forms.Label()
        Me.IMG_QUESTION = New System.Windows.Forms.Label()
        Me.IMG_ERROR = New System.Windows.Forms.Label()
        Me.IMG_INFORMATION = New System.Windows.Forms.Label()
        Me.PNL_BUTTON = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MNU_COPY_MESSAGE = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.PNL_IMAGE.SuspendLayout()
        Me.PNL_BUTTON.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PNL_BUTTON, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(210, 107)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(293, 120)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.LBL_MSG, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PNL_IMAGE, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(210, 50)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(293, 75)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'LBL_MSG
        '
        Me.LBL_MSG.AutoSize = True
        Me.LBL_MSG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LBL_MSG.Location = New System.Drawing.Point(63, 9)
        Me.LBL_MSG.Margin = New System.Windows.Forms.Padding(3, 9, 6, 9)
        Me.LBL_MSG.MinimumSize = New System.Drawing.Size(227, 57)
        Me.LBL_MSG.Name = "LBL_MSG"
        Me.LBL_MSG.Size = New System.Drawing.Size(227, 57)
        Me.LBL_MSG.TabIndex = 1
        Me.LBL_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PNL_IMAGE
        '
        Me.PNL_IMAGE.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.PNL_IMAGE.AutoSize = True
        Me.PNL_IMAGE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PNL_IMAGE.Controls.Add(Me.IMG_EXCLAMATION)
        Me.PNL_IMAGE.Controls.Add(Me.IMG_QUESTION)
        Me.PNL_IMAGE.Controls.Add(Me.IMG_ERROR)
        Me.PNL_IMAGE.Controls.Add(Me.IMG_INFORMATION)
        Me.PNL_IMAGE.Location = New System.Drawing.Point(0, 21)
        Me.PNL_IMAGE.Margin = New System.Windows.Forms.Padding(0)
        Me.PNL_IMAGE.MinimumSize = New System.Drawing.Size(60, 32)
        Me.PNL_IMAGE.Name = "PNL_IMAGE"
        Me.PNL_IMAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PNL_IMAGE.Size = New System.Drawing.Size(60, 32)
        Me.PNL_IMAGE.TabIndex = 2
        '
        'IMG_EXCLAMATION
        '
        Me.IMG_EXCLAMATION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IMG_EXCLAMATION.Image = CType(resources.GetObject("IMG_EXCLAMATION.Image"), System.Drawing.Image)
        Me.IMG_EXCLAMATION.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IMG_EXCLAMATION.Location = New System.Drawing.Point(0, 0)
        Me.IMG_EXCLAMATION.Margin = New System.Windows.Forms.Padding(0)
        Me.IMG_EXCLAMATION.Name = "IMG_EXCLAMATION"
        Me.IMG_EXCLAMATION.Size = New System.Drawing.Size(60, 32)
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
        Me.IMG_QUESTION.Size = New System.Drawing.Size(60, 32)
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
        Me.IMG_ERROR.Size = New System.Drawing.Size(60, 32)
        Me.IMG_ERROR.TabIndex = 2
        '
        'IMG_INFORMATION
        '
        Me.IMG_INFORMATION.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IMG_INFORMATION.Image = CType(resources.GetObject("IMG_INFORMATION.Image"), System.Drawing.Image)
        Me.IMG_INFORMATION.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IMG_INFORMATION.Location = New System.Drawing.Point(0, 0)
        Me.IMG_INFORMATION.Name = "IMG_INFORMATION"
        Me.IMG_INFORMATION.Size = New System.Drawing.Size(60, 32)
        Me.IMG_INFORMATION.TabIndex = 3
        '
        'PNL_BUTTON
        '
        Me.PNL_BUTTON.AutoSize = True
        Me.PNL_BUTTON.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PNL_BUTTON.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PNL_BUTTON.Controls.Add(Me.FlowLayoutPanel1)
        Me.PNL_BUTTON.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_BUTTON.Location = New System.Drawing.Point(0, 75)
        Me.PNL_BUTTON.Margin = New System.Windows.Forms.Padding(0)
        Me.PNL_BUTTON.MinimumSize = New System.Drawing.Size(0, 57)
        Me.PNL_BUTTON.Name = "PNL_BUTTON"
        Me.PNL_BUTTON.Size = New System.Drawing.Size(293, 57)
        Me.PNL_BUTTON.TabIndex = 2
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button3)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 11)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(273, 36)
        Me.FlowLayoutPanel1.TabIndex = 0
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
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(233, 26)
        '
        'MNU_COPY_MESSAGE
        '
        Me.MNU_COPY_MESSAGE.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MNU_COPY_MESSAGE.Name = "MNU_COPY_MESSAGE"
        Me.MNU_COPY_MESSAGE.Size = New System.Drawing.Size(232, 22)
        Me.MNU_COPY_MESSAGE.Text = "メッセージ(テキスト全文)をコピー(&C)"
        '
        'dlgMessageBox2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(293, 120)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMessageBox2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.PNL_IMAGE.ResumeLayout(False)
        Me.PNL_BUTTON.ResumeLayout(False)
        Me.PNL_BUTTON.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LBL_MSG As System.Windows.Forms.Label
    Friend WithEvents PNL_BUTTON As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MNU_COPY_MESSAGE As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents PNL_IMAGE As System.Windows.Forms.Panel
    Public WithEvents IMG_EXCLAMATION As System.Windows.Forms.Label
    Public WithEvents IMG_QUESTION As System.Windows.Forms.Label
    Public WithEvents IMG_INFORMATION As System.Windows.Forms.Label
    Public WithEvents IMG_ERROR As System.Windows.Forms.Label
    Friend WithEvents Timer1 As Timer
End Class
