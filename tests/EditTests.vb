''' <summary>
''' Opens the entry editor dlgVBTextCopyTool1 from a row's CMS_UPDATE item and checks what the
''' editor saves and what it refuses. Rows(objForm)(n) is the row for slot n+1, as the caption
''' "No.2" for row index 1 shows. One test saves a new entry. The other walks a single session
''' through each refusal and through the close prompt of clsCheckNotUpdate3, queuing each answer
''' before the click that raises its message.
''' </summary>
Public Class EditTests
    ''' <summary>
    ''' Once saved, the entry's title shows on its row label and its body in that label's tooltip,
    ''' and the row's copy button and the export menu item become visible.
    ''' </summary>
    <Fact>
    Public Sub EditDialogSavesAnEntryToItsRow()
        ClearSettings()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim strCaption As String = Nothing
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            strCaption = objDialog.Text
                                            objDialog.TXT_TITLE.Text = "greeting"
                                            objDialog.TXT_BODY.Text = "hello" & vbCrLf & "world"
                                            objDialog.BTN_OK.PerformClick()
                                        End Sub)
        Rows(objForm)(1).CMS_UPDATE.PerformClick()

        Assert.Equal("テキストコピーツール(テキストの登録：No.2)", strCaption)
        Assert.Equal("greeting", Rows(objForm)(1).LBL_TITLE.Text)
        Assert.True(Rows(objForm)(1).BTN_COPY.Visible)
        Assert.True(objForm.MNU_EXPORT.Visible)
        Assert.Equal("hello" & vbCrLf & "world", objForm.ToolTip1.GetToolTip(Rows(objForm)(1).LBL_TITLE))
        objForm.Close()
    End Sub

    ''' <summary>
    ''' Row 0 is opened and cancelled without edits; its title is recorded only to show that each
    ''' opening loads its own slot.
    ''' </summary>
    <Fact>
    Public Sub EditDialogRefusesUnchangedEmptyAndDuplicateInputAndAsksBeforeDroppingIt()
        ClearSettings()
        SaveEntries("greeting", "hello", "second", "second body")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)
        Dim strShown As New List(Of String)
        Dim blnOpenAfterNo As Boolean

        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            strShown.Add(objDialog.TXT_TITLE.Text)
                                            objDialog.BTN_CANCEL.PerformClick()
                                        End Sub)
        Rows(objForm)(0).CMS_UPDATE.PerformClick()
        Pump()

        ' OK with the loaded values unchanged, then with an empty body, then with a title and body
        ' equal to slot 1's: each of these gives one message and saves nothing.
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            strShown.Add(objDialog.TXT_TITLE.Text)
                                            AnswerMessage(DialogResult.OK, objMessages)
                                            objDialog.BTN_OK.PerformClick()
                                            Pump()
                                            objDialog.TXT_BODY.Text = ""
                                            AnswerMessage(DialogResult.OK, objMessages)
                                            objDialog.BTN_OK.PerformClick()
                                            Pump()
                                            ' Both duplicates are reported in one message, each
                                            ' naming slot No.1, with the two parts joined by CRLF.
                                            objDialog.TXT_TITLE.Text = "greeting"
                                            objDialog.TXT_BODY.Text = "hello"
                                            AnswerMessage(DialogResult.OK, objMessages)
                                            objDialog.BTN_OK.PerformClick()
                                            Pump()
                                            ' Cancelling after edits brings up
                                            ' clsCheckNotUpdate3's prompt; answering No cancels
                                            ' the close, so the dialog is still visible
                                            ' afterwards.
                                            AnswerMessage(DialogResult.No, objMessages)
                                            objDialog.BTN_CANCEL.PerformClick()
                                            Pump()
                                            blnOpenAfterNo = objDialog.Visible
                                            ' With an empty title, the saved title is taken from
                                            ' the body's first line, and the LF is stored as CRLF.
                                            objDialog.TXT_TITLE.Text = ""
                                            objDialog.TXT_BODY.Text = "first line" & vbLf & "second line"
                                            objDialog.BTN_OK.PerformClick()
                                        End Sub)
        Rows(objForm)(1).CMS_UPDATE.PerformClick()

        Assert.Equal({"greeting", "second"}, strShown)
        Assert.Equal(4, objMessages.Count)
        Assert.Equal("何も更新されていません。", objMessages(0))
        Assert.Equal("「内容」が入力されていません。", objMessages(1))
        Assert.Equal("「タイトル」が重複しています。(No.1)" & vbCrLf & "「内容」が重複しています。(No.1)", objMessages(2))
        Assert.Contains("入力途中の内容は更新されません", objMessages(3))
        Assert.True(blnOpenAfterNo)
        Assert.Equal("first line", Rows(objForm)(1).LBL_TITLE.Text)
        Assert.Equal("first line" & vbCrLf & "second line", g_tblCopyMethod(1).Body)
        objForm.Close()
    End Sub
End Class
