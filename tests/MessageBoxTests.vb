''' <summary>
''' Tests clsMessageBox2 by arming OnDialog with a handler that records the shown dialog's state and
''' presses one of its buttons. The test then calls DialogShow, which blocks until that press closes
''' the dialog and returns the pressed button's result. Centre and ShownWhole supply the geometry
''' checks: the dialog's centre point, and whether a button lies wholly inside both its parent and
''' the dialog's client area. Values recorded inside a handler are asserted only after DialogShow
''' has returned.
''' </summary>
Public Class MessageBoxTests
    ''' <summary>
    ''' Halves use integer division, so bounds of (40, 60, 500, 400) give a centre of (290, 260).
    ''' </summary>
    Private Shared Function Centre(ByVal objBounds As Rectangle) As Point
        Return New Point(objBounds.Left + objBounds.Width \ 2, objBounds.Top + objBounds.Height \ 2)
    End Function

    ''' <summary>
    ''' The first test uses parent coordinates. The second maps the button's screen rectangle into
    ''' the dialog's client coordinates, so a button cut off by a nested container or by the form's
    ''' edge counts as not whole.
    ''' </summary>
    Private Shared Function ShownWhole(ByVal objBox As Form, ByVal objButton As Button) As Boolean
        Return objButton.Parent.ClientRectangle.Contains(objButton.Bounds) AndAlso
               objBox.ClientRectangle.Contains(objBox.RectangleToClient(objButton.RectangleToScreen(objButton.ClientRectangle)))
    End Function

    <Fact>
    Public Sub DialogShowCentresOnTheOwnerFollowsTheArgumentsAndReturnsThePressedButton()
        ' Manual placement puts the owner exactly at these bounds, so its centre (290, 260) is the
        ' point the dialog's centre must match.
        Dim objOwner As New Form With {.StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(40, 60, 500, 400)}
        objOwner.Show()
        Pump()
        Dim objSeen As New List(Of Object)
        OnDialog(Of dlgMessageBox2)(Sub(objBox)
                                        objSeen.AddRange({Centre(objBox.Bounds), objBox.Text, objBox.LBL_MSG.Text, objBox.Button1.Text, objBox.Button2.Text,
                                                          objBox.Button3.Visible, objBox.IMG_QUESTION.Visible, objBox.IMG_ERROR.Visible, objBox.AcceptButton Is objBox.Button2})
                                        objBox.MNU_COPY_MESSAGE.PerformClick()
                                        Pump()
                                        objBox.Button1.PerformClick()
                                    End Sub)

        ' Under YesNo, Button1 is Yes and Button2 is No, and Button3 stays hidden. The Button2
        ' default makes Button2 the AcceptButton, and the Question icon shows only the question
        ' image.
        Dim intResult As DialogResult = New clsMessageBox2().DialogShow(objOwner, "message", "title", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        Assert.Equal(DialogResult.Yes, intResult)
        Assert.Equal(New Object() {Centre(objOwner.Bounds), "title", "message", "はい(&Y)", "いいえ(&N)", False, True, False, True}, objSeen)
        Assert.Equal("[title]" & vbCrLf & vbCrLf & "message" & vbCrLf, Clipboard.GetText())
        objOwner.Close()
    End Sub

    <Fact>
    Public Sub EveryButtonSetShowsItsButtonsAndReturnsThePressedOne()
        ' There is no owner, so each dialog must centre on the primary screen's working area, as
        ' blnCentred checks.
        Dim objMessageBox As New clsMessageBox2(Nothing)
        ' Each set lists its results in button order, and the handler presses the last visible
        ' button.
        Dim objSets As New Dictionary(Of MessageBoxButtons, DialogResult()) From {
            {MessageBoxButtons.OK, {DialogResult.OK}},
            {MessageBoxButtons.OKCancel, {DialogResult.OK, DialogResult.Cancel}},
            {MessageBoxButtons.AbortRetryIgnore, {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}},
            {MessageBoxButtons.YesNoCancel, {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}},
            {MessageBoxButtons.YesNo, {DialogResult.Yes, DialogResult.No}},
            {MessageBoxButtons.RetryCancel, {DialogResult.Retry, DialogResult.Cancel}}}

        For Each objSet In objSets
            Dim intShown As Integer
            Dim intWhole As Integer
            Dim blnCentred As Boolean
            OnDialog(Of dlgMessageBox2)(Sub(objBox)
                                            Dim objButtons() As Button = {objBox.Button1, objBox.Button2, objBox.Button3}
                                            intShown = objButtons.Count(Function(b) b.Visible)
                                            intWhole = objButtons.Count(Function(b) b.Visible AndAlso ShownWhole(objBox, b))
                                            blnCentred = (Centre(objBox.Bounds) = Centre(Screen.PrimaryScreen.WorkingArea))
                                            ' For YesNoCancel three buttons are visible, and
                                            ' pressing Button3 must return Cancel, the set's last
                                            ' result.
                                            objButtons(intShown - 1).PerformClick()
                                        End Sub)
            Dim intResult As DialogResult = objMessageBox.DialogShow("message", "title", objSet.Key, MessageBoxIcon.None)

            Assert.Equal(objSet.Value.Length, intShown)
            ' Every visible button must fit wholly inside the dialog, however many there are.
            Assert.Equal(intShown, intWhole)
            Assert.Equal(objSet.Value.Last(), intResult)
            Assert.True(blnCentred)
        Next
    End Sub

    <Fact>
    Public Sub LongMessagesOrTheSettingsUseTheScrollingDetailDialog()
        Dim objMessageBox As New clsMessageBox2()
        Dim objTypes As New List(Of Type)
        Dim strText As String = Nothing
        Dim blnAllShown As Boolean
        For Each strMessage As String In {New String("x"c, 300), New String("x"c, 301)}
            OnDialog(Of Form)(Sub(objBox)
                                  objTypes.Add(objBox.GetType())
                                  ' The handler is typed as Form because either dialog may appear.
                                  ' Button1 is reached through late binding, which the language
                                  ' allows only with Option Strict Off.
                                  CType(objBox, Object).Button1.PerformClick()
                              End Sub)
            Assert.Equal(DialogResult.OK, objMessageBox.DialogShow(strMessage, "title"))
        Next

        ' prpUseDetailForm forces the detail dialog even for a short message. Under YesNoCancel,
        ' Button2 returns No.
        objMessageBox.prpUseDetailForm = True
        OnDialog(Of dlgMessageBox2D)(Sub(objBox)
                                         strText = objBox.TXT_MSG.Text
                                         blnAllShown = {objBox.Button1, objBox.Button2, objBox.Button3}.All(Function(b) ShownWhole(objBox, b))
                                         objBox.Button2.PerformClick()
                                     End Sub)
        Assert.Equal(DialogResult.No, objMessageBox.DialogShow("short", "title", MessageBoxButtons.YesNoCancel))
        objMessageBox.prpUseDetailForm = False
        ' Lowering the limit to 3 makes the four characters of "four" exceed it, so the detail
        ' dialog is used even though prpUseDetailForm is off again.
        objMessageBox.prpDetailFormLimitCharCnt = 3
        OnDialog(Of dlgMessageBox2D)(Sub(objBox) objBox.Button1.PerformClick())
        objMessageBox.DialogShow("four", "title")

        Assert.Equal({GetType(dlgMessageBox2), GetType(dlgMessageBox2D)}, objTypes)
        Assert.Equal("short", strText)
        Assert.True(blnAllShown)
    End Sub

    <Fact>
    Public Sub DialogShowTmClosesByItselfWithTheDefaultButtonsResult()
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        ' The default Button3 under YesNoCancel is Cancel, which is the result when the box closes
        ' by itself.
        Dim intResult As DialogResult = New clsMessageBox2().DialogShowTm(Nothing, New String("x"c, 400), 1, "title", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button3)

        Assert.Equal(DialogResult.Cancel, intResult)
        ' The 900 ms lower bound shows the box stayed open about a second rather than closing at
        ' once. The upper bound leaves room for a slow machine.
        Assert.InRange(objWatch.ElapsedMilliseconds, 900, 5000)
    End Sub
End Class
