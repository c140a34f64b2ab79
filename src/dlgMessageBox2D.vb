''' <summary>
''' Shows a message dialog whose text, title, buttons, icon and default button are set through
''' write-only properties before it is displayed, and reports the pressed button through
''' prpReturnValue. Button clicks and the copy menu are gated by a clsOmitDoubleClick2 instance that
''' the constructor creates and Form_Shown marks as shown. A click stores the DialogResult held in
''' the button's Tag and closes the form. An Escape key press arms g_blnClosing so that the next
''' close attempt is cancelled once. The message is also kept in g_strMessage so that the copy menu
''' can put the title and message on the clipboard.
''' </summary>
Friend Class dlgMessageBox2D
    Private ReadOnly g_cnsDefaultFont As New Font("ＭＳ ゴシック", 10)

    Private g_objOmitDoubleClick As clsOmitDoubleClick2
    Private g_blnEnabledODC As Boolean = False

    Private g_intReturnValue As DialogResult = DialogResult.None
    ''' <summary>
    ''' True lets a close go ahead; False, set by an Escape key press, makes FormClosing cancel one
    ''' close.
    ''' </summary>
    Private g_blnClosing As Boolean = True
    Private g_strMessage As String = ""

    '----[フォームの初期化]-------------------------------------------------------------------------------------------
    Friend Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Me.DesignMode = False Then
            Me.Text = String.Empty
            Me.TXT_MSG.Text = String.Empty

            Me.TXT_MSG.Font = g_cnsDefaultFont
            Me.TXT_MSG.ForeColor = Color.Black

            GP_SelectButtons(Me, MessageBoxButtons.OK)
            GP_SelectIcon(Me, MessageBoxIcon.None)
            GP_SelectDefault(Me, MessageBoxDefaultButton.Button1)

            Me.g_intReturnValue = DialogResult.None

            g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, g_blnEnabledODC)

        End If
    End Sub

    '----[フォームのイベント]-----------------------------------------------------------------------------------------
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancels only the first close after Escape and then resets the flag, so the next close
        ' attempt succeeds.
        If g_blnClosing = False Then
            e.Cancel = True
            g_blnClosing = True
        End If
    End Sub
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Call Me.Refresh()
        Me.Activate()

        g_objOmitDoubleClick.Shown = True
    End Sub

    '----[ボタンのイベント]-------------------------------------------------------------------------------------------
    '[ボタン共通]----------------------------------------------------------------
    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        ' A click takes effect only when g_blnEnabledODC is True and CheckDoubleClick returns
        ' False; in every other case it is ignored.
        If g_blnEnabledODC = True Then
            If g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        '{押されたボタンの値を取得}
        g_intReturnValue = CType(CType(sender, Button).Tag, DialogResult)
        '{終了}
        g_blnClosing = True
        Me.Close()
    End Sub
    Private Sub Button_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles Button3.PreviewKeyDown, Button2.PreviewKeyDown, Button1.PreviewKeyDown, TXT_MSG.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            g_blnClosing = False
        End If
    End Sub

    '[メニュー]------------------------------------------------------------------
    Private Sub MNU_COPY_MESSAGE_Click(sender As Object, e As EventArgs) Handles MNU_COPY_MESSAGE.Click
        If g_blnEnabledODC = True Then
            If g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        Dim strTemp As String
        ' For title "Info" and message "Done", the clipboard gets "[Info]", a blank line, then
        ' "Done" followed by a line break.
        strTemp = "[" & Me.Text & "]"
        strTemp &= vbCrLf & vbCrLf & g_strMessage
        ' Adds a trailing line break only when the message doesn't already end with one, so it
        ' never ends up doubled.
        If strTemp.EndsWith(vbCrLf) = False Then
            strTemp &= vbCrLf
        End If
        Clipboard.SetText(strTemp)
    End Sub

    '----[プロパティ]-------------------------------------------------------------------------------------------------
    Friend WriteOnly Property prpMessage As String
        Set(value As String)
            g_strMessage = value   'インスタンス側で管理(コピー時に使用するため)
            ' The form size is adjusted from the new message before the text is assigned.
            GP_AdjustFormSize(Me, Me.TXT_MSG, value)
            Me.TXT_MSG.Text = value     'Changeイベントが発生
        End Set
    End Property
    Friend WriteOnly Property prpTitle As String
        Set(value As String)
            Me.Text = value
        End Set
    End Property
    Friend WriteOnly Property prpButtons As MessageBoxButtons
        Set(value As MessageBoxButtons)
            GP_SelectButtons(Me, value)
        End Set
    End Property
    Friend WriteOnly Property prpIcon As MessageBoxIcon
        Set(value As MessageBoxIcon)
            GP_SelectIcon(Me, value)
        End Set
    End Property
    Friend WriteOnly Property prpDefault As MessageBoxDefaultButton
        Set(value As MessageBoxDefaultButton)
            GP_SelectDefault(Me, value)
        End Set
    End Property
    Friend ReadOnly Property prpReturnValue As DialogResult
        Get
            ' Stays DialogResult.None until a button click records a result.
            Return g_intReturnValue
        End Get
    End Property

End Class
