''' <summary>
''' Shared set-up of dlgMessageBox2 and dlgMessageBox2D. Each routine takes either dialog, through
''' their Public Button1 to Button3, PNL_IMAGE and IMG_ labels.
''' </summary>
Module modMessageBox2
    Private Const g_cnsOK As String = "OK"
    Private Const g_cnsCancel As String = "キャンセル"
    Private Const g_cnsYes As String = "はい(&Y)"
    Private Const g_cnsNo As String = "いいえ(&N)"
    Private Const g_cnsAbort As String = "中止(&A)"
    Private Const g_cnsRetry As String = "再試行(&R)"
    Private Const g_cnsIgnore As String = "無視(&I)"

    ''' <summary>
    ''' Shows the buttons of the set in order and hides the rest. Each shown button's Tag holds
    ''' the DialogResult that the dialog returns for it.
    ''' </summary>
    Friend Sub GP_SelectButtons(ByVal objDialog As Object, ByVal intButtons As MessageBoxButtons)
        Dim strText() As String
        Dim intResult() As DialogResult

        Select Case intButtons
            Case MessageBoxButtons.OKCancel
                strText = {g_cnsOK, g_cnsCancel}
                intResult = {DialogResult.OK, DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore
                strText = {g_cnsAbort, g_cnsRetry, g_cnsIgnore}
                intResult = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
            Case MessageBoxButtons.YesNoCancel
                strText = {g_cnsYes, g_cnsNo, g_cnsCancel}
                intResult = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Case MessageBoxButtons.YesNo
                strText = {g_cnsYes, g_cnsNo}
                intResult = {DialogResult.Yes, DialogResult.No}
            Case MessageBoxButtons.RetryCancel
                strText = {g_cnsRetry, g_cnsCancel}
                intResult = {DialogResult.Retry, DialogResult.Cancel}
            Case Else
                strText = {g_cnsOK}
                intResult = {DialogResult.OK}
        End Select

        Dim objButtons() As Button = {objDialog.Button1, objDialog.Button2, objDialog.Button3}
        Dim objFlow As FlowLayoutPanel = CType(objButtons(0).Parent, FlowLayoutPanel)
        ' Under Mono a flow panel that sizes itself keeps its shown buttons on one line only
        ' without wrapping.
        objFlow.WrapContents = False
        For intCount As Integer = 0 To objButtons.GetUpperBound(0)
            If intCount <= strText.GetUpperBound(0) Then
                objButtons(intCount).Text = strText(intCount)
                objButtons(intCount).Tag = intResult(intCount)
                objButtons(intCount).Visible = True
            Else
                objButtons(intCount).Visible = False
            End If
        Next
        ' Under Mono the buttons come out wider than designed: the flow panel is let grow and the
        ' panel around it is kept wide enough to show them whole.
        objFlow.MaximumSize = Size.Empty
        objFlow.Parent.MinimumSize = New Size(objFlow.PreferredSize.Width + objFlow.Margin.Horizontal, objFlow.Parent.MinimumSize.Height)
    End Sub

    ''' <summary>
    ''' Shows the picture of the icon and hides the others; None shows no picture.
    ''' </summary>
    Friend Sub GP_SelectIcon(ByVal objDialog As Object, ByVal intIcon As MessageBoxIcon)
        Dim objShow As Label = Nothing

        Select Case intIcon
            Case MessageBoxIcon.Error
                objShow = objDialog.IMG_ERROR
            Case MessageBoxIcon.Question
                objShow = objDialog.IMG_QUESTION
            Case MessageBoxIcon.Exclamation
                objShow = objDialog.IMG_EXCLAMATION
            Case MessageBoxIcon.Information
                objShow = objDialog.IMG_INFORMATION
        End Select

        For Each objLabel As Label In New Label() {objDialog.IMG_ERROR, objDialog.IMG_QUESTION, objDialog.IMG_EXCLAMATION, objDialog.IMG_INFORMATION}
            objLabel.Visible = (objLabel Is objShow)
        Next
        objDialog.PNL_IMAGE.Visible = (objShow IsNot Nothing)
    End Sub

    ''' <summary>
    ''' Makes the button the AcceptButton and the focused one.
    ''' </summary>
    Friend Sub GP_SelectDefault(ByVal objDialog As Form, ByVal intDefault As MessageBoxDefaultButton)
        Dim objButton As Button

        Select Case intDefault
            Case MessageBoxDefaultButton.Button2
                objButton = CType(objDialog, Object).Button2
            Case MessageBoxDefaultButton.Button3
                objButton = CType(objDialog, Object).Button3
            Case Else
                objButton = CType(objDialog, Object).Button1
        End Select

        objDialog.AcceptButton = objButton
        objDialog.ActiveControl = objButton
    End Sub

    ''' <summary>
    ''' Sizes the dialog to show the message whole, within its MinimumSize and MaximumSize.
    ''' </summary>
    Friend Sub GP_AdjustFormSize(ByVal objDialog As Form, ByVal objTextBox As TextBox, ByVal strMessage As String)
        Dim objText As Size = TextRenderer.MeasureText(strMessage & " ", objTextBox.Font)
        Dim intWidth As Integer = objText.Width + objDialog.Width - objTextBox.ClientSize.Width + SystemInformation.VerticalScrollBarWidth
        Dim intHeight As Integer = objText.Height + objDialog.Height - objTextBox.ClientSize.Height + SystemInformation.HorizontalScrollBarHeight

        With objDialog
            ' The size is set here, so the form no longer sizes itself to its controls.
            .AutoSize = False
            .Size = New Size(Math.Max(.MinimumSize.Width, Math.Min(.MaximumSize.Width, intWidth)), _
                             Math.Max(.MinimumSize.Height, Math.Min(.MaximumSize.Height, intHeight)))
        End With
    End Sub

    ''' <summary>
    ''' Whether the owner can be used to centre a dialog on: it exists, is not disposed, is
    ''' visible and not minimized.
    ''' </summary>
    Friend Function FP_CanUseOwnerForm(ByVal objOwner As Form) As Boolean
        Return objOwner IsNot Nothing AndAlso Not objOwner.IsDisposed AndAlso objOwner.Visible AndAlso _
               objOwner.WindowState <> FormWindowState.Minimized
    End Function
End Module
