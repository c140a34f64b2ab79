''' <summary>
''' Exercises the main form the way a user would. Each test empties the saved settings and may seed
''' entries. It then starts the form as the program does, clicks its buttons and menu items, and
''' pumps messages so timers and clipboard handling run before it asserts. A click that opens a
''' modal message box blocks until the box closes, so the answer is armed through AnswerMessage
''' before the click. The tests share one clipboard and one settings store, and each closes its form
''' at the end.
''' </summary>
Public Class MainFormTests
    ''' <summary>
    ''' This is the status text the form shows when entries exist. The copy test expects the status
    ''' bar to return to it after the copy notice expires.
    ''' </summary>
    Private Const g_cnsGuideWithEntries As String = "各行の「コピー」ボタンで登録したテキストがクリップボードにコピーされます。"

    <Fact>
    Public Sub CopyPutsTheBodyOnTheClipboardAndReportsIt()
        ClearSettings()
        ' The strings pair up as title then body for each slot. Ten strings fill five slots, with
        ' "fifth" in slot index 4 and the first four slots empty.
        SaveEntries("", "", "", "", "", "", "", "", "fifth", "body" & vbCrLf & "of five")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()

        Assert.True(Rows(objForm)(4).BTN_COPY.Visible)
        Rows(objForm)(4).BTN_COPY.PerformClick()
        ' Pumping lets the messages that follow the click be handled before the clipboard and
        ' colours are read.
        Pump()

        Assert.Equal("body" & vbCrLf & "of five", Clipboard.GetText())
        Assert.Equal(Color.Yellow, Rows(objForm)(4).LBL_TITLE.BackColor)
        ' The notice numbers rows from one with two digits, so row index 4 reads "(05)".
        Assert.Equal("(05)「fifth」の内容をコピーしました。", objForm.STS_GUIDE.Text)
        Assert.True(objForm.MNU_RESET_COPY.Visible)
        ' Three seconds of pumping is long enough for the copy notice to give way to the guide
        ' text.
        Pump(3000)
        Assert.Equal(g_cnsGuideWithEntries, objForm.STS_GUIDE.Text)
        objForm.Close()
    End Sub

    <Fact>
    Public Sub ClipboardPaneFollowsTextCopiedByAnotherProgram()
        ClearSettings()
        SaveEntries("one", "shared text", "two", "other", "three", "shared text")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()

        ' The external xsel tool puts the text on the clipboard, so it arrives from another
        ' process and the form has to notice the change by itself. Closing standard input ends
        ' xsel's input.
        Using objCopy As Process = Process.Start(New ProcessStartInfo("xsel", "--clipboard --input") With {.UseShellExecute = False, .RedirectStandardInput = True})
            objCopy.StandardInput.Write("shared text")
            objCopy.StandardInput.Close()
        End Using
        ' A second of pumping gives the form time to see the new clipboard contents.
        Pump(1000)

        Assert.Equal("shared text", objForm.TXT_CLIPBOARD.Text)
        ' Rows whose body matches the clipboard are highlighted. Slots 0 and 2 hold "shared text"
        ' and slot 1 holds "other", which gives yellow, white and yellow.
        Assert.Equal({Color.Yellow, Color.White, Color.Yellow}, Rows(objForm).Take(3).Select(Function(r) r.LBL_TITLE.BackColor))
        Assert.True(objForm.MNU_RESET_COPY.Visible)

        ' A clear made from this process must also be followed: the pane empties, highlighting
        ' goes and the reset item hides.
        Clipboard.Clear()
        Pump(1000)
        Assert.Equal("", objForm.TXT_CLIPBOARD.Text)
        Assert.Equal(Color.White, Rows(objForm)(0).LBL_TITLE.BackColor)
        Assert.False(objForm.MNU_RESET_COPY.Visible)
        objForm.Close()
    End Sub

    <Fact>
    Public Sub ResetCopyClearsTheClipboardOrWarnsWhenItHoldsNoText()
        ClearSettings()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)
        Clipboard.SetText("something")
        Pump()

        Assert.True(objForm.MNU_RESET_COPY.Visible)
        objForm.MNU_RESET_COPY.PerformClick()
        ' The reset acts within the click, so no pump is needed before these checks.
        Assert.False(Clipboard.ContainsText())
        Assert.Equal("コピー状態を解除しました。", objForm.STS_GUIDE.Text)
        Pump()

        ' Setting text and pumping shows the reset item again. Clearing without a pump leaves the
        ' item visible while the clipboard holds no text, so the click reaches the warning branch.
        Clipboard.SetText("again")
        Pump()
        Clipboard.Clear()
        ' The answer is armed before the click because the click returns only after the modal box
        ' closes.
        AnswerMessage(DialogResult.OK, objMessages)
        objForm.MNU_RESET_COPY.PerformClick()
        Assert.Equal({"現在、コピーされたテキストはありません。"}, objMessages)
        objForm.Close()
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesEveryRowOnlyWhenConfirmed()
        ClearSettings()
        SaveEntries("one", "1", "two", "2")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()

        AnswerMessage(DialogResult.No)
        objForm.MNU_CLEAR_ALL.PerformClick()
        ' Answering No must leave the entries untouched, so row 1 still shows "two".
        Assert.Equal("two", Rows(objForm)(1).LBL_TITLE.Text)
        Pump()

        AnswerMessage(DialogResult.Yes)
        objForm.MNU_CLEAR_ALL.PerformClick()
        Assert.True(Rows(objForm).All(Function(r) r.LBL_TITLE.Text = "" AndAlso Not r.BTN_COPY.Visible))
        ' Both the rows and the in-memory table behind them must be emptied.
        Assert.True(g_tblCopyMethod.All(Function(m) m.Title = "" AndAlso m.Body = ""))
        objForm.Close()
    End Sub

    <Fact>
    Public Sub TopmostTogglesOncePerDoubleClick()
        ClearSettings()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()

        ' Two clicks with no pause fall within the double-click time and toggle only once, from
        ' off to on.
        objForm.MNU_TOPMOST.PerformClick()
        objForm.MNU_TOPMOST.PerformClick()
        Assert.True(objForm.TopMost)
        Assert.Equal("最前面を解除(&T)", objForm.MNU_TOPMOST.Text)
        ' Pumping past the double-click time makes the next click a new one, so it toggles back
        ' off.
        Pump()

        objForm.MNU_TOPMOST.PerformClick()
        Assert.False(objForm.TopMost)
        Assert.Equal("最前面に表示(&T)", objForm.MNU_TOPMOST.Text)
        objForm.Close()
    End Sub
End Class
