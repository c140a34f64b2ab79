' One row control per entry, bound to a zero-based index that its copy button, its update menu
' item and a title double-click pass to the shared form's SetCopy or EntryText.
' g_frmVBTextCopyTool1 must be assigned before any of these events fire, since the handlers call
' it directly. The form uses ChangeColor and prpTitle to update the row.
Option Explicit On
Public Delegate Sub cbEventHandler(ByVal sender As Object, ByVal ev As ClipboardEventArgs)
Friend Class ucnVBTextCopyTool1
    ''' <summary>
    ''' Stays -1 until the constructor stores the caller's index.
    ''' </summary>
    Private g_intIndex As Integer = -1
    ''' <summary>
    ''' Holds the last applied mode, and it starts False, so a first ChangeColor(False) repaints
    ''' nothing.
    ''' </summary>
    Private g_blnModeCopy As Boolean = False
    Public Sub New(intIndex As Integer)
        MyBase.New()
        Call Me.InitializeComponent()
        g_intIndex = intIndex
        ' Shows the index one-based in two digits: 0 gives "01", 9 gives "10".
        Me.LBL_LABEL.Text = (intIndex + 1).ToString("00")
    End Sub
    Private Sub BTN_COPY_Click(sender As System.Object, e As System.EventArgs) Handles BTN_COPY.Click
        Call g_frmVBTextCopyTool1.SetCopy(g_intIndex)
    End Sub
    Private Sub CMS_UPDATE_Click(sender As System.Object, e As System.EventArgs) Handles CMS_UPDATE.Click
        Call g_frmVBTextCopyTool1.EntryText(g_intIndex)
    End Sub
    Private Sub LBL_TITLE_DoubleClick(sender As System.Object, e As System.EventArgs) Handles LBL_TITLE.DoubleClick
        Call g_frmVBTextCopyTool1.EntryText(g_intIndex)
    End Sub
    ''' <summary>
    ''' 色情報の変更
    ''' </summary>
    ''' <param name="blnCopy">コピー可</param>
    Friend Sub ChangeColor(blnCopy As Boolean)
        ' Colours are set only when the mode actually changes.
        If blnCopy <> g_blnModeCopy Then
            If (blnCopy) Then
                Me.LBL_TITLE.BackColor = Color.Yellow
                Me.BTN_COPY.ForeColor = Color.Fuchsia
            Else
                Me.LBL_TITLE.BackColor = Color.White
                Me.BTN_COPY.ForeColor = Color.Blue
            End If
            g_blnModeCopy = blnCopy
        End If
    End Sub
    ''' <summary>
    ''' タイトル
    ''' </summary>
    Friend WriteOnly Property prpTitle() As String
        Set(value As String)
            Me.LBL_TITLE.Text = value
            ' An empty title hides the copy button.
            Me.BTN_COPY.Visible = (value.Length <> 0)
        End Set
    End Property
    ''' <summary>
    ''' Indexラベル
    ''' </summary>
    Friend ReadOnly Property prpLabel() As Label
        Get
            ' Hands out the title label, not the number label.
            Return Me.LBL_TITLE
        End Get
    End Property
End Class
