''' <summary>
''' Drives the main form's move and row-count dialogs through its menu items, then checks the row
''' labels and g_tblCopyMethod. Each test clears the settings, saves a few entries and starts the
''' main form. The handler for a dialog is queued with OnDialog before the menu click that opens it.
''' Where a click will show a message, its answer is queued with AnswerMessage just before that
''' click, and Pump follows before the next input is set.
''' </summary>
Public Class DialogTests
    ''' <summary>
    ''' Moving slot 1 to the empty slot 3 succeeds, and the dialog then opens again; the nested
    ''' handler counts that second opening and cancels it, so intOpened ends at 2.
    ''' </summary>
    <Fact>
    Public Sub MoveTakesTitleAndBodyToAnEmptySlotAndReopensUntilCancelled()
        ClearSettings()
        SaveEntries("first", "body 1")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim intOpened As Integer = 0

        ' The handler for the second opening is queued inside the first, before BTN_OK is clicked,
        ' so it is already in place when the dialog reopens during that click.
        OnDialog(Of dlgVBTextCopyTool1_Move)(Sub(objDialog)
                                                 intOpened += 1
                                                 OnDialog(Of dlgVBTextCopyTool1_Move)(Sub(objAgain)
                                                                                          intOpened += 1
                                                                                          objAgain.BTN_CANCEL.PerformClick()
                                                                                      End Sub)
                                                 ' The dialog's numbers are 1-based: From 1 and To 3
                                                 ' move index 0 to index 2, as the asserts on
                                                 ' g_tblCopyMethod(2) and g_tblCopyMethod(0) show.
                                                 objDialog.NUD_FROM.Value = 1
                                                 objDialog.NUD_TO.Value = 3
                                                 objDialog.BTN_OK.PerformClick()
                                             End Sub)
        objForm.MNU_CHANGE_POS.PerformClick()

        Assert.Equal(2, intOpened)
        ' Slot 1 is left empty and slot 3 now holds the title, so the first three labels read "",
        ' "" and "first".
        Assert.Equal({"", "", "first"}, Rows(objForm).Take(3).Select(Function(r) r.LBL_TITLE.Text))
        Assert.Equal("body 1", g_tblCopyMethod(2).Body)
        Assert.Equal("", g_tblCopyMethod(0).Body)
        objForm.Close()
    End Sub

    ''' <summary>
    ''' Three moves are refused within one dialog session: the same slot (1 to 1), an empty source
    ''' (2 to 4), and an occupied destination (1 to 3).
    ''' </summary>
    <Fact>
    Public Sub MoveRefusesTheSameSlotAnEmptySourceAndAnOccupiedDestination()
        ClearSettings()
        ' Entries are given as title and body pairs, so slot 1 holds "first", slot 2 is empty and
        ' slot 3 holds "third".
        SaveEntries("first", "body 1", "", "", "third", "body 3")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)

        OnDialog(Of dlgVBTextCopyTool1_Move)(Sub(objDialog)
                                                 For Each intMove As Integer() In {({1, 1}), ({2, 4}), ({1, 3})}
                                                     objDialog.NUD_FROM.Value = intMove(0)
                                                     objDialog.NUD_TO.Value = intMove(1)
                                                     AnswerMessage(DialogResult.OK, objMessages)
                                                     objDialog.BTN_OK.PerformClick()
                                                     Pump()
                                                 Next
                                                 objDialog.BTN_CANCEL.PerformClick()
                                             End Sub)
        objForm.MNU_CHANGE_POS.PerformClick()

        Assert.Equal({"移動元／移動先が同じです。", "移動元に内容が登録されていません。", "移動先に内容が登録されています。"}, objMessages)
        ' None of the three refused moves changed the table.
        Assert.Equal({"first", "", "third"}, g_tblCopyMethod.Take(3).Select(Function(m) m.Title))
        objForm.Close()
    End Sub

    ''' <summary>
    ''' A new row count is confirmed with one Yes answer, and the main form then closes; the next
    ''' start shows 12 rows, with slot 1 still holding "first".
    ''' </summary>
    <Fact>
    Public Sub ChangingTheRowCountClosesTheProgramAndTheNextStartShowsThatMany()
        ClearSettings()
        SaveEntries("first", "body 1")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)

        OnDialog(Of dlgVBTextCopyTool1_Max)(Sub(objDialog)
                                                objDialog.NUD_MAX.Value = 12
                                                AnswerMessage(DialogResult.Yes, objMessages)
                                                objDialog.BTN_OK.PerformClick()
                                            End Sub)
        objForm.MNU_CHANGE_MAX.PerformClick()
        ' The form is already disposed when the menu click returns, so the close happens within
        ' that click.
        Assert.True(objForm.IsDisposed)
        Assert.Single(objMessages)

        objForm = StartMainForm()
        Assert.Equal(12, Rows(objForm).Count)
        Assert.Equal("first", Rows(objForm)(0).LBL_TITLE.Text)
        objForm.Close()
    End Sub

    ''' <summary>
    ''' With 22 empty strings, that is 11 empty pairs, followed by "twelfth" and "body", the only
    ''' titled entry sits in slot 12.
    ''' </summary>
    <Fact>
    Public Sub RowCountRefusesAnUnchangedValueAndWarnsBeforeTitledRowsAreLost()
        ClearSettings()
        SaveEntries(Enumerable.Repeat("", 22).Concat({"twelfth", "body"}).ToArray())
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)

        OnDialog(Of dlgVBTextCopyTool1_Max)(Sub(objDialog)
                                                ' Clicking OK with NUD_MAX still at its loaded value
                                                ' gives the unchanged-value message.
                                                AnswerMessage(DialogResult.OK, objMessages)
                                                objDialog.BTN_OK.PerformClick()
                                                Pump()
                                                ' A count of 10 would drop the titled slot 12, so a
                                                ' warning is shown first; answering No keeps the
                                                ' count.
                                                objDialog.NUD_MAX.Value = 10
                                                AnswerMessage(DialogResult.No, objMessages)
                                                objDialog.BTN_OK.PerformClick()
                                                Pump()
                                                objDialog.BTN_CANCEL.PerformClick()
                                            End Sub)
        objForm.MNU_CHANGE_MAX.PerformClick()

        Assert.Equal(2, objMessages.Count)
        Assert.Equal("値が変更されていません。", objMessages(0))
        Assert.StartsWith("設定された新しい登録可能件数以降にコピーアイテムが登録されています。", objMessages(1))
        Assert.False(objForm.IsDisposed)
        ' The form stays open with 30 rows, so the No answer left the row count untouched.
        Assert.Equal(30, Rows(objForm).Count)
        objForm.Close()
    End Sub
End Class
