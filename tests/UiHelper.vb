<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: shows the main form, waits while its messages are
''' handled, and answers the modal dialogs that its clicks open.
''' </summary>
Friend Module UiHelper
    ''' <summary>
    ''' Handles the UI thread's messages for a while, and raises Idle as a message loop does once
    ''' they are handled. Waiting longer than the double-click time lets the next click count as a
    ''' new one.
    ''' </summary>
    Friend Sub Pump(Optional ByVal intMilliseconds As Integer = 600)
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Application.RaiseIdle(EventArgs.Empty)
            Threading.Thread.Sleep(10)
        Loop While objWatch.ElapsedMilliseconds < intMilliseconds
    End Sub

    ''' <summary>
    ''' Starts the main form from the saved settings through My.Application's OnCreateMainForm, as
    ''' the program does.
    ''' </summary>
    Friend Function StartMainForm() As frmVBTextCopyTool1
        ' Answers that an earlier test left waiting are dropped.
        g_objWaiting.ForEach(Sub(objTimer) objTimer.Dispose())
        g_objWaiting.Clear()
        Global.VBTextCopyTool1.My.MySettings.Default.Reload()
        Dim objApplication As Object = Global.VBTextCopyTool1.My.MyProject.Application
        Dim intFlags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        objApplication.GetType().GetMethod("OnCreateMainForm", intFlags).Invoke(objApplication, Nothing)
        Dim objForm As frmVBTextCopyTool1 = CType(objApplication.GetType().GetProperty("MainForm", intFlags).GetValue(objApplication), frmVBTextCopyTool1)
        objForm.Show()
        Pump()
        Return objForm
    End Function

    ''' <summary>
    ''' Empties the saved settings, as on a first start, with an export folder of its own.
    ''' </summary>
    Friend Sub ClearSettings()
        With Global.VBTextCopyTool1.My.MySettings.Default
            .ItemMax = 0
            .Title = Nothing
            .Body = Nothing
            .ImportExportDir = IO.Path.Combine(IO.Path.GetTempPath(), "VBTextCopyTool1.Tests", Guid.NewGuid().ToString("N"))
            .FormLocation1 = Point.Empty
            .FormSize1 = Size.Empty
            .FormLocation2 = Point.Empty
            .FormSize2 = Size.Empty
            .SplitterDistance = 0
            .TopMost = False
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' Saves entries for slots 0, 1, ... (title, body, title, body, ...), as a close does.
    ''' </summary>
    Friend Sub SaveEntries(ByVal ParamArray strTexts() As String)
        With Global.VBTextCopyTool1.My.MySettings.Default
            .Title = New Specialized.StringCollection
            .Body = New Specialized.StringCollection
            For intCount As Integer = 0 To strTexts.GetUpperBound(0) Step 2
                .Title.Add(strTexts(intCount))
                .Body.Add(strTexts(intCount + 1))
            Next
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' The rows of the main form, slot 0 first.
    ''' </summary>
    Friend Function Rows(ByVal objForm As frmVBTextCopyTool1) As List(Of ucnVBTextCopyTool1)
        Return objForm.SplitContainer1.Panel2.Controls.OfType(Of ucnVBTextCopyTool1)().ToList()
    End Function

    ''' <summary>
    ''' Runs objAction on the next dialog of type T once it has been shown for a moment; gives up
    ''' after 10 seconds.
    ''' </summary>
    Friend Sub OnDialog(Of T As Form)(ByVal objAction As Action(Of T))
        OnForm(Function(objForm) TypeOf objForm Is T, Sub(objForm) objAction(CType(objForm, T)))
    End Sub

    Private ReadOnly g_objWaiting As New List(Of Timer)

    Private Sub OnForm(ByVal objMatch As Func(Of Form, Boolean), ByVal objAction As Action(Of Form))
        Dim objTimer As New Timer With {.Interval = 250}
        g_objWaiting.Add(objTimer)
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        AddHandler objTimer.Tick, Sub()
                                      Dim objFound As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso objMatch(f))
                                      If objWatch.ElapsedMilliseconds > 10000 Then objTimer.Dispose()
                                      If objFound Is Nothing Then Exit Sub
                                      objTimer.Dispose()
                                      Pump(100)
                                      objAction(objFound)
                                  End Sub
        objTimer.Start()
    End Sub

    ''' <summary>
    ''' Answers the next save or open file dialog, open in strFilename's folder, with its name, then the message box that
    ''' follows, whose text is added to objMessages.
    ''' </summary>
    Friend Sub AnswerFileDialog(ByVal strFilename As String, Optional ByVal objMessages As List(Of String) = Nothing)
        OnForm(Function(objForm) objForm.GetType().Name = "DialogForm",
               Sub(objForm)
                   If objMessages IsNot Nothing Then AnswerMessage(DialogResult.OK, objMessages)
                   objForm.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = IO.Path.GetFileName(strFilename)
                   objForm.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub)
    End Sub

    ''' <summary>
    ''' Answers the next message box with the button that returns intAnswer, and adds its text to
    ''' objMessages.
    ''' </summary>
    Friend Sub AnswerMessage(ByVal intAnswer As DialogResult, Optional ByVal objMessages As List(Of String) = Nothing)
        OnDialog(Of dlgMessageBox2)(Sub(objBox)
                                        If objMessages IsNot Nothing Then objMessages.Add(objBox.LBL_MSG.Text)
                                        For Each objButton As Button In {objBox.Button1, objBox.Button2, objBox.Button3}
                                            If objButton.Tag IsNot Nothing AndAlso CType(objButton.Tag, DialogResult) = intAnswer Then objButton.PerformClick()
                                        Next
                                    End Sub)
    End Sub
End Module
