' Shows a message dialog whose text, title, buttons, icon, default button and captions are set
' through write-only properties before display, with the outcome read from prpReturnValue after it
' closes. A button click or timer tick stores a button's Tag as the DialogResult and closes the
' form. Escape on a button cancels one close attempt. Button clicks and the copy menu first pass
' through the double-click filter object. prpInterval starts an auto-close timer, which
' FormClosing stops.
Option Explicit On
Option Strict On

Imports VBTextCopyTool1.modMessageBox2

Friend Class dlgMessageBox2
    Private ReadOnly g_cnsDefaultFont As New Font("ＭＳ ゴシック", 10)

    'Omit Repeated Double Click オブジェクト
    Private g_objOmitDoubleClick As clsOmitDoubleClick2
    'Omit Repeated Double Click オブジェクト有効フラグ 
    Private g_blnEnabledODC As Boolean = False

    ''' <summary>
    ''' Stays None unless a button click or timer tick sets it before closing.
    ''' </summary>
    Private g_intReturnValue As DialogResult = DialogResult.None
    ''' <summary>
    ''' True lets FormClosing proceed; set False only by Escape.
    ''' </summary>
    Private g_blnClosing As Boolean = True

    Private g_strMessage As String = ""
    Private g_intInterval As Integer = 0


    ''' <summary>
    ''' Designer mode skips the runtime defaults: empty title and message, OK button, no icon,
    ''' Button1 as default.
    ''' </summary>
    Friend Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        If Me.DesignMode Then
            Exit Sub
        End If

        Me.Text = String.Empty
        Me.LBL_MSG.Text = String.Empty
        Me.LBL_MSG.Font = g_cnsDefaultFont
        Me.LBL_MSG.ForeColor = Color.Black

        GP_SelectButtons(Me, MessageBoxButtons.OK)
        GP_SelectIcon(Me, MessageBoxIcon.None)
        GP_SelectDefault(Me, MessageBoxDefaultButton.Button1)

        g_intReturnValue = DialogResult.None

        'Omit Repeated Double Click オブジェクト生成
        g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, g_blnEnabledODC)
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' After Escape, the next close is cancelled once and the flag is reset, so later closes
        ' proceed.
        If Not g_blnClosing Then
            e.Cancel = True
            g_blnClosing = True
            Exit Sub
        End If

        ' The timer is stopped only when an interval was set or it is still running.
        If g_intInterval = 0 AndAlso Not Me.Timer1.Enabled Then
            Exit Sub
        End If

        Me.Timer1.Stop()
        g_intInterval = 0
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        Me.Activate()

        'Omit Repeated Double Click オブジェクトに通知
        g_objOmitDoubleClick.Shown = True
    End Sub


    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        ' Acts only when the flag is True and CheckDoubleClick returns False.
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
            Exit Sub
        End If

        ' Each button's Tag holds a DialogResult value as an integer.
        g_intReturnValue = CType(CInt(CType(sender, Button).Tag), DialogResult)
        g_blnClosing = True
        Me.Close()
    End Sub

    Private Sub Button_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Button1.PreviewKeyDown, Button2.PreviewKeyDown, Button3.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            g_blnClosing = False
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Auto-close returns whatever the accept button would return.
        g_intReturnValue = CType(CInt(CType(Me.AcceptButton, Button).Tag), DialogResult)
        g_blnClosing = True
        Me.Close()
    End Sub


    Private Sub MNU_COPY_MESSAGE_Click(sender As Object, e As EventArgs) Handles MNU_COPY_MESSAGE.Click
        Dim strTemp As String

        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
            Exit Sub
        End If

        ' Title "Info" and message "Done" give "[Info]", a blank line, then "Done" with one
        ' trailing CRLF.
        strTemp = "[" & Me.Text & "]"
        strTemp &= vbCrLf & vbCrLf & g_strMessage
        If Not strTemp.EndsWith(vbCrLf) Then
            strTemp &= vbCrLf
        End If

        System.Windows.Forms.Clipboard.SetText(strTemp)
    End Sub


    ' Property procedure
    Friend WriteOnly Property prpMessage() As String
        Set(value As String)
            g_strMessage = value
            Me.LBL_MSG.Text = value
        End Set
    End Property

    Friend WriteOnly Property prpTitle() As String
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Friend WriteOnly Property prpButtons() As MessageBoxButtons
        Set(value As MessageBoxButtons)
            GP_SelectButtons(Me, value)
        End Set
    End Property

    Friend WriteOnly Property prpIcon() As MessageBoxIcon
        Set(value As MessageBoxIcon)
            GP_SelectIcon(Me, value)
        End Set
    End Property

    Friend WriteOnly Property prpDefault() As MessageBoxDefaultButton
        Set(value As MessageBoxDefaultButton)
            GP_SelectDefault(Me, value)
        End Set
    End Property

    Friend WriteOnly Property prpButtonText() As String()
        Set(value As String())
            ' Anything other than exactly three captions is ignored.
            If value Is Nothing OrElse value.Length <> 3 Then
                Exit Property
            End If
            Me.Button1.Text = value(0)
            Me.Button2.Text = value(1)
            Me.Button3.Text = value(2)
        End Set
    End Property

    Friend WriteOnly Property prpAddMessage() As String
        Set(value As String)
            ' An empty string leaves the message unchanged.
            If value.Length = 0 Then
                Exit Property
            End If

            ' Keeps exactly one blank line before the added text: "A" plus "B" gives "A", CRLF,
            ' CRLF, "B"; text ending in one CRLF gets one more; text ending in two gets none.
            If Not g_strMessage.EndsWith(vbCrLf) Then
                g_strMessage &= vbCrLf & vbCrLf
            ElseIf Not g_strMessage.EndsWith(vbCrLf & vbCrLf) Then
                g_strMessage &= vbCrLf
            End If

            g_strMessage &= value

            Me.LBL_MSG.Text = g_strMessage
        End Set
    End Property

    Friend WriteOnly Property prpInterval() As Integer
        Set(value As Integer)
            g_intInterval = value

            If g_intInterval > 0 Then
                ' The value is in seconds, so 5 gives 5000 ms.
                Me.Timer1.Interval = g_intInterval * 1000
                Me.Timer1.Start()
            ElseIf Me.Timer1.Enabled Then
                Me.Timer1.Stop()
            End If
        End Set
    End Property

    Friend ReadOnly Property prpReturnValue() As DialogResult
        Get
            Return g_intReturnValue
        End Get
    End Property
End Class
