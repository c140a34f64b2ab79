''' <summary>
''' A dialog for editing one numbered title/body entry in g_tblCopyMethod, chosen by prpIX within
''' the inclusive range 0 to prpItemMax, both of which must be set before the form loads. Form_Load
''' copies the entry into the two text boxes and decides which menu items appear, and Form_Shown
''' then resets the edit flag and the result code. OK validates the text and writes it back to the
''' entry, and Clear empties the entry. Insert and delete leave the table unchanged and only report
''' their choice through prpReturnValue: 0 nothing, 1 saved or cleared, 2 insert, 3 delete. Window
''' size and position go to My.Settings on close.
''' </summary>
Friend Class dlgVBTextCopyTool1
    '********************************************************************************
    '*  [処理概要]     コンストラクタ
    '*  [引    数]     (In)     objParentForm   親フォーム
    '*  [戻 り 値]     なし　（エラーの場合スロー）
    '*  [機能説明]     
    '********************************************************************************
    Friend Sub New(ByVal objParentForm As Form)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        If DesignMode Then
            ' デザインモード時は何もしない
        Else
            ' g_blnEnabledODC still holds False from its initializer here, so the helper is built
            ' with that value.
            g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, g_blnEnabledODC)
            g_clsNotUpdate = New clsCheckNotUpdate3(Me, g_objOmitDoubleClick, Nothing)
            '==========================================================================
            '       フォームサイズ・位置の調整
            '==========================================================================
            ' DPI対応
            GP_AdjustFormSizeByDpi(Me)
            ' This reads the same two settings that Form_FormClosed writes, so the place and size
            ' saved on one close are used on the next open, with Me.Size as the current size.
            GP_FormAdjustLocationSize2(Me, objParentForm, My.Settings.FormLocation2, My.Settings.FormSize2, Me.Size)
        End If
    End Sub

    '********************************************************************************
    '*  [処理概要]     フォームクロース処理
    '*  [引    数]     (In)     sender   イベント発生オブジェクト
    '*                  (In)     e        イベント引数
    '*  [戻 り 値]     なし
    '*  [機能説明]     
    '*  [注意事項]     
    '********************************************************************************
    Private Sub Form_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        My.Settings.FormLocation2 = Me.Location
        My.Settings.FormSize2 = Me.Size
    End Sub

    Private g_objOmitDoubleClick As clsOmitDoubleClick2
    Private g_blnEnabledODC As Boolean = False
    Private g_clsNotUpdate As clsCheckNotUpdate3


    '********************************************************************************
    '*   [処理概要]   フォームロード時に実行する処理
    '*   [引    数]   (In)      sender    発生元
    '*                (In)      e         イベント引数
    '*   [戻 り 値]   
    '*   [機能説明]   
    '********************************************************************************
    Private Sub Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TXT_TITLE.Text = String.Empty
        TXT_BODY.Text = String.Empty
        MNU_CLEAR.Visible = False
        MNU_RULER.Visible = False
        ' g_IX must already be a valid index, so prpIX has to be assigned before the form is
        ' shown.
        TXT_TITLE.Text = g_tblCopyMethod(g_IX).Title
        TXT_BODY.Text = g_tblCopyMethod(g_IX).Body
        ' Clear is offered only when the entry already has a title, so an empty slot cannot be
        ' cleared.
        MNU_CLEAR.Visible = (g_tblCopyMethod(g_IX).Title.Length() <> 0)
        ' The ruler item is hidden when the body already starts with the ruler, which keeps a
        ' second ruler from being added.
        MNU_RULER.Visible = Not (g_tblCopyMethod(g_IX).Body.StartsWith(g_cnsRuler))
        '------------------------------------------------------------------
        '   無効のメニュー設定
        '------------------------------------------------------------------
        Dim enableRowIns As Boolean = False
        Dim enableRowDel As Boolean = False
        ' Insert shows if any entry from g_IX onward has a title, and Delete shows only if a later
        ' entry has one. For example, with g_IX=2, entry 2 empty and entry 4 titled, both show;
        ' with only entry 2 titled, only Insert shows.
        For ix As Integer = g_IX To g_intItemMax
            If g_tblCopyMethod(ix).Title.Length() <> 0 Then
                enableRowIns = True
                If ix > g_IX Then
                    enableRowDel = True
                    Exit For
                End If
            End If
        Next
        '       No.挿入
        MNU_ROW_INS.Visible = enableRowIns
        '       No.削除
        MNU_ROW_DEL.Visible = enableRowDel
    End Sub

    '********************************************************************************
    '*   [処理概要]   フォームオープン後に実行する処理
    '*   [引    数]   (In)      sender    発生元
    '*                (In)      e         イベント引数
    '*   [戻 り 値]   
    '*   [機能説明]   
    '********************************************************************************
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The edit flag is cleared only after loading and showing, so filling the text boxes in
        ' Form_Load does not count as a user edit.
        g_clsNotUpdate.FatalError = False
        g_intReturnValue = 0
        Me.Activate()
        Me.Refresh()
        g_clsNotUpdate.NotUpdate = False
        g_objOmitDoubleClick.Shown = True
    End Sub

    Private Sub BTN_CANCEL_Click(sender As System.Object, e As System.EventArgs) Handles BTN_CANCEL.Click
        ' The action runs only when g_blnEnabledODC is True and CheckDoubleClick returns False;
        ' every menu handler below uses the same guard.
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(True) Then
        Else
            Me.Close()
        End If
    End Sub

    Private Sub BTN_OK_Click(sender As System.Object, e As System.EventArgs) Handles BTN_OK.Click
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
        Else
            ' Focus moves to the button and pending messages are processed before GP_OK_Click
            ' reads the text boxes.
            BTN_OK.Focus()
            System.Windows.Forms.Application.DoEvents()
            GP_OK_Click()
        End If
    End Sub
    Private Sub MNU_CLEAR_Click(sender As System.Object, e As System.EventArgs) Handles MNU_CLEAR.Click
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
        Else
            g_tblCopyMethod(g_IX).Title = String.Empty
            g_tblCopyMethod(g_IX).Body = String.Empty
            ' Clearing returns 1 like a save, and NotUpdate is reset so the closed form carries no
            ' pending-edit state.
            g_intReturnValue = 1
            g_clsNotUpdate.NotUpdate = False

            Me.Close()
        End If
    End Sub

    Private Sub MNU_ROW_DEL_Click(sender As System.Object, e As System.EventArgs) Handles MNU_ROW_DEL.Click
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
        Else
            Dim strMessage As String = String.Empty
            ' A confirmation is needed if the current entry holds saved content or if edits are
            ' pending; a blank, unedited slot closes without asking.
            If g_tblCopyMethod(g_IX).Title.Length() <> 0 Then
                strMessage = "「No.削除」が選択されました。" & vbCrLf & "現在のNo.に登録されていた内容が失われますがこのまま進めますか？"
            ElseIf g_clsNotUpdate.NotUpdate Then
                strMessage = "「No.削除」が選択されました。" & vbCrLf & "入力途中の内容は更新されませんがこのまま進めますか？"
            End If
            If strMessage.Length() <> 0 Then
                If MessageBox2.DialogShow(Me, strMessage, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            ' Code 3 only reports the delete choice; nothing in g_tblCopyMethod is changed here.
            g_intReturnValue = 3
            g_clsNotUpdate.NotUpdate = False
            Me.Close()
        End If
    End Sub

    Private Sub MNU_ROW_INS_Click(sender As System.Object, e As System.EventArgs) Handles MNU_ROW_INS.Click
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
        Else
            Dim strMessage As String = String.Empty
            ' Insert asks about the last slot, g_intItemMax, because that entry's content is the
            ' one the message says will be lost.
            If g_tblCopyMethod(g_intItemMax).Title.Length() <> 0 Then
                strMessage = "「No.挿入」が選択されました。" & vbCrLf & "最終のNo.に登録されていた内容が失われますがこのまま進めますか？"
            ElseIf g_clsNotUpdate.NotUpdate Then
                strMessage = "「No.挿入」が選択されました。" & vbCrLf & "入力途中の内容は更新されませんがこのまま進めますか？"
            End If
            If strMessage.Length() <> 0 Then
                If MessageBox2.DialogShow(Me, strMessage, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If
            ' Code 2 only reports the insert choice; the table is left as it is.
            g_intReturnValue = 2
            g_clsNotUpdate.NotUpdate = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The ruler is 100 characters long: each group of ten ends in a digit that marks every tenth
    ''' column, with '*' marking each fifth column.
    ''' </summary>
    Const g_cnsRuler As String = "....*....1....*....2....*....3....*....4....*....5....*....6....*....7....*....8....*....9....*....0"
    Private Sub MNU_RULER_Click(sender As System.Object, e As System.EventArgs) Handles MNU_RULER.Click
        If Not g_blnEnabledODC OrElse g_objOmitDoubleClick.CheckDoubleClick(False) Then
        Else
            ' The ruler and a CRLF go in front of existing text, or on their own when the body is
            ' empty.
            If TXT_BODY.Text.Length() <> 0 Then
                TXT_BODY.Text = g_cnsRuler & vbCrLf & TXT_BODY.Text
            Else
                TXT_BODY.Text = g_cnsRuler & vbCrLf
            End If
            ' The item is hidden after one use, matching the check in Form_Load.
            MNU_RULER.Visible = False
        End If
    End Sub

    Private Sub TXT_BODY_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXT_BODY.KeyDown
        ' Ctrl+A selects the whole body text.
        If e.KeyCode = Keys.A AndAlso e.Control Then
            TXT_BODY.SelectAll()
        End If
    End Sub

    Private Sub TXT_TITLE_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXT_TITLE.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            TXT_TITLE.SelectAll()
        End If
    End Sub

    Private Sub GP_OK_Click()
        ' Concatenating with String.Empty turns a Nothing Text into "", so the Length checks that
        ' follow cannot fail on it. A bare LF, as Mono's text box gives for Enter, becomes CRLF.
        Dim strTitle As String = String.Empty & TXT_TITLE.Text
        ' Converting CRLF to LF first and then LF to CRLF keeps existing pairs from doubling. For
        ' example, "a\r\nb\nc" becomes "a\nb\nc" and then "a\r\nb\r\nc".
        Dim strBody As String = (String.Empty & TXT_BODY.Text).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        ' strTitle is passed ByRef, so a title taken from the body by FP_CheckForm is the one
        ' stored below.
        If Not FP_CheckForm(strTitle, strBody) Then
        Else
            g_tblCopyMethod(g_IX).Title = strTitle
            g_tblCopyMethod(g_IX).Body = strBody

            g_intReturnValue = 1
            g_clsNotUpdate.NotUpdate = False

            Me.Close()
        End If
    End Sub

    Private Function FP_CheckForm(ByRef strTitle As String, ByVal strBody As String) As Boolean
        Dim strMessage As String = String.Empty
        ' NotUpdate False means no edit since Form_Shown, and saving is then refused.
        If Not g_clsNotUpdate.NotUpdate Then
            strMessage = "何も更新されていません。"
        Else
            '------------------------------------------------------------------
            '   必須チェック
            '------------------------------------------------------------------
            If strTitle.Length() = 0 Then
                If strBody.Length() = 0 Then
                    GP_AppendMessage(strMessage, "「タイトル」が入力されていません。")
                Else
                    ' InStr is 1-based. For the body "abc\r\ndef" it returns 4, and Substring(0,
                    ' 3) gives "abc". With no CR (0), or a CR at position 1, the whole body
                    ' becomes the title.
                    Dim intPos As Integer = InStr(strBody, vbCr)
                    If intPos > 1 Then
                        strTitle = strBody.Substring(0, intPos - 1)
                    Else
                        strTitle = strBody
                    End If
                End If
            End If
            ' At this point the title can be empty only if the body is empty too, so a missing
            ' title is reported only together with a missing body.
            If strBody.Length() = 0 Then
                GP_AppendMessage(strMessage, "「内容」が入力されていません。")
            End If
        End If

        If strMessage.Length() <> 0 Then
            MessageBox2.DialogShow(Me, strMessage, "テキストコピーツール", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        '==================================================================
        '   重複チェック
        '==================================================================
        For ix As Integer = 0 To g_intItemMax
            ' Entry numbers are shown 1-based, so index 0 is reported as "(No.1)".
            Dim strItemNo As String = "(No." & (ix + 1).ToString() & ")"
            If ix = g_IX Then
                'skip
            Else
                ' The title and body are both non-empty here, so empty slots never count as
                ' duplicates. Every clash with another entry is gathered and shown in a single
                ' dialog.
                If g_tblCopyMethod(ix).Title = strTitle Then
                    GP_AppendMessage(strMessage, "「タイトル」が重複しています。" & strItemNo)
                End If
                If g_tblCopyMethod(ix).Body = strBody Then
                    GP_AppendMessage(strMessage, "「内容」が重複しています。" & strItemNo)
                End If
            End If
        Next
        If strMessage.Length() <> 0 Then
            MessageBox2.DialogShow(Me, strMessage, "テキストコピーツール", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        End If

        Return True  '   正常
    End Function

    ''' <summary>
    ''' The first line is taken up to the first CRLF; it is trimmed only when there is no CRLF, and
    ''' before the marker checks.
    ''' </summary>
    Private Function FP_EditTitleFromBody(ByVal strBody As String) As String
        Dim strTitle As String
        Dim intPos As Integer = strBody.IndexOf(vbCrLf)
        If intPos < 0 Then
            strTitle = strBody.Trim()
        Else
            strTitle = strBody.Substring(0, intPos)
        End If

        ' The first matching comment marker is cut and the rest trimmed. For example, "<!-- note
        ' -->" becomes "note -->", and "//" alone becomes empty.
        Select Case True
            Case strTitle.StartsWith("'")
                If strTitle.Length() > 1 Then
                    strTitle = strTitle.Substring(1).Trim()
                Else
                    strTitle = String.Empty
                End If
            Case strTitle.StartsWith("<!-- ")
                If strTitle.Length() > 5 Then
                    strTitle = strTitle.Substring(5).Trim()
                Else
                    strTitle = String.Empty
                End If
            Case strTitle.StartsWith("//")
                If strTitle.Length() > 2 Then
                    strTitle = strTitle.Substring(2).Trim()
                Else
                    strTitle = String.Empty
                End If
            Case strTitle.StartsWith("/*")
                If strTitle.Length() > 2 Then
                    strTitle = strTitle.Substring(2).Trim()
                Else
                    strTitle = String.Empty
                End If
            Case strTitle.StartsWith("-- ")
                If strTitle.Length() > 3 Then
                    strTitle = strTitle.Substring(3).Trim()
                Else
                    strTitle = String.Empty
                End If
        End Select
        ' Tabs and any stray CR or LF are removed from the result.
        Return strTitle.Replace(vbTab, String.Empty).Replace(vbCr, String.Empty).Replace(vbLf, String.Empty)
    End Function

    Private g_IX As Integer = -1
    Private g_intItemMax As Integer = 0
    Friend WriteOnly Property prpIX() As Integer
        Set(value As Integer)
            g_IX = value
            ' The caption shows the 1-based number, and the result code is reset so a reused form
            ' starts at 0.
            Me.Text = "テキストコピーツール" & "(テキストの登録：No." & (g_IX + 1).ToString() & ")"
            g_intReturnValue = 0
        End Set
    End Property
    '********************************************************************************
    '*   [処理概要]   最大数
    '*   [引数]       
    '*   [戻 り 値]   
    '*   [機能説明]   
    '********************************************************************************
    Friend WriteOnly Property prpItemMax() As Integer
        Set(value As Integer)
            ' This is the highest index, inclusive, used by the loops in Form_Load and
            ' FP_CheckForm.
            g_intItemMax = value
        End Set
    End Property

    Private g_intReturnValue As Integer = 0
    ''' <summary>
    ''' The caller reads this after close: 0 nothing, 1 saved or cleared, 2 insert, 3 delete.
    ''' </summary>
    Friend ReadOnly Property prpReturnValue() As Integer
        Get
            Return g_intReturnValue
        End Get
    End Property


    ''' <summary>
    ''' Fixed identifier and title strings exposed for this form.
    ''' </summary>
    Public ReadOnly Property prpFormProgID() As String
        Get
            Return "VBTextCopyTool1"
        End Get
    End Property

    Public ReadOnly Property prpFormProgTitle() As String
        Get
            Return "テキストコピーツール"
        End Get
    End Property
End Class
