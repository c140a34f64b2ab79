<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: shows the main form, waits while its messages are
''' handled, and answers the modal dialogs that its clicks open.
''' </summary>
Friend Module UiHelper
    ''' <summary>
    ''' Handles the UI thread's messages for a while. Waiting longer than the double-click time
    ''' lets the next click count as a new one.
    ''' </summary>
    Friend Sub Pump(Optional ByVal intMilliseconds As Integer = 600)
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While objWatch.ElapsedMilliseconds < intMilliseconds
    End Sub

    ''' <summary>
    ''' Starts the main form from the saved settings, as My.Application does on a start.
    ''' </summary>
    Friend Function StartMainForm() As frmVBTextCopyTool1
        Global.VBTextCopyTool1.My.MySettings.Default.Reload()
        Dim objForm As New frmVBTextCopyTool1
        objForm.Show()
        Pump()
        Return objForm
    End Function

    ''' <summary>
    ''' Empties the saved settings, as on a first start.
    ''' </summary>
    Friend Sub ClearSettings()
        With Global.VBTextCopyTool1.My.MySettings.Default
            .ItemMax = 0
            .Title = Nothing
            .Body = Nothing
            .ImportExportDir = IO.Path.Combine(IO.Path.GetTempPath(), "VBTextCopyTool1.Tests")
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
    ''' Runs objAction on the next dialog of type T once it has been shown for a moment.
    ''' </summary>
    Friend Sub OnDialog(Of T As Form)(ByVal objAction As Action(Of T))
        Dim objTimer As New Timer With {.Interval = 250}
        AddHandler objTimer.Tick, Sub()
                                      Dim objFound As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                      If objFound Is Nothing Then Exit Sub
                                      objTimer.Dispose()
                                      Pump(100)
                                      objAction(objFound)
                                  End Sub
        objTimer.Start()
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
