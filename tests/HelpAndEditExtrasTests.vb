''' <summary>
''' Checks the help menu item and the editor's clear, ruler, row insert and row delete items. Help
''' passes the help text file beside the program's assembly to the xdg-open found on PATH, or shows
''' a message when there is none. The editor tests check both g_tblCopyMethod and the row labels
''' afterwards.
''' </summary>
Public Class HelpAndEditExtrasTests
    <Fact>
    Public Sub HelpHandsTheOverviewToTheSystemsOpenerOrWarnsWhenThereIsNone()
        ClearSettings()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim strBin As String = IO.Path.Combine(IO.Path.GetTempPath(), "VBTextCopyTool1.Tests", Guid.NewGuid().ToString("N"))
        Dim strOpened As String = IO.Path.Combine(strBin, "opened.txt")
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        Dim objMessages As New List(Of String)
        IO.Directory.CreateDirectory(strBin)
        IO.File.WriteAllText(IO.Path.Combine(strBin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & strOpened & "'" & vbLf)
        ' The script must be executable, or the PATH lookup will not run it.
        Process.Start("chmod", "+x " & IO.Path.Combine(strBin, "xdg-open")).WaitForExit()

        Try
            Environment.SetEnvironmentVariable("PATH", strBin)
            objForm.MNU_HELP.PerformClick()
            ' Pump(1500) gives the started process time to write opened.txt before the file is
            ' read.
            Pump(1500)
            Dim strHelp As String = IO.File.ReadAllText(strOpened)
            Assert.Equal(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmVBTextCopyTool1).Assembly.Location), "テキストコピーツール.txt"), strHelp)
            Assert.Contains("概要説明", IO.File.ReadAllText(strHelp))

            ' The script is in a subfolder of the temp folder, not in it, so with PATH set to the
            ' temp folder one message is expected.
            Environment.SetEnvironmentVariable("PATH", IO.Path.GetTempPath())
            AnswerMessage(DialogResult.OK, objMessages)
            objForm.MNU_HELP.PerformClick()
            Assert.Single(objMessages)
        Finally
            ' PATH is process-wide, so it is restored even when an assert fails, keeping later
            ' tests unaffected.
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
        objForm.Close()
    End Sub

    ''' <summary>
    ''' Clearing slot 1 empties both its title and its body. The ruler item puts a 100-column line
    ''' (ten groups of "....*....n") above slot 2's body and then hides itself, and OK saves the
    ''' body with the ruler included.
    ''' </summary>
    <Fact>
    Public Sub EditDialogClearsItsSlotAndPutsTheRulerOnTopOfTheBody()
        ClearSettings()
        SaveEntries("first", "body 1", "second", "body 2")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim strBody As String = Nothing
        Dim blnRulerOffered As Boolean = True

        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog) objDialog.MNU_CLEAR.PerformClick())
        Rows(objForm)(0).CMS_UPDATE.PerformClick()
        Pump()
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            objDialog.MNU_RULER.PerformClick()
                                            strBody = objDialog.TXT_BODY.Text
                                            blnRulerOffered = objDialog.MNU_RULER.Visible
                                            Pump()
                                            objDialog.BTN_OK.PerformClick()
                                        End Sub)
        Rows(objForm)(1).CMS_UPDATE.PerformClick()

        Assert.Equal("", Rows(objForm)(0).LBL_TITLE.Text)
        Assert.Equal("", g_tblCopyMethod(0).Body)
        Assert.Equal("....*....1....*....2....*....3....*....4....*....5....*....6....*....7....*....8....*....9....*....0" & vbCrLf & "body 2", strBody)
        Assert.False(blnRulerOffered)
        Assert.Equal(strBody, g_tblCopyMethod(1).Body)
        objForm.Close()
    End Sub

    <Fact>
    Public Sub InsertShiftsTheRowsDownAskingForATitledLastSlotAndDeleteClosesTheGap()
        ClearSettings()
        ' 4 + 54 + 2 = 60 strings make 30 slots: "a" is slot 1, "b" is slot 2 and "last" is slot
        ' 30.
        SaveEntries({"a", "A", "b", "B"}.Concat(Enumerable.Repeat("", 54)).Concat({"last", "L"}).ToArray())
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)

        ' Inserting at slot 1 shifts every row down, which would push slot 30's titled entry off
        ' the end, so the loss is confirmed first.
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            AnswerMessage(DialogResult.Yes, objMessages)
                                            objDialog.MNU_ROW_INS.PerformClick()
                                        End Sub)
        Rows(objForm)(0).CMS_UPDATE.PerformClick()
        Pump()
        Assert.Equal({"", "a", "b"}, g_tblCopyMethod.Take(3).Select(Function(m) m.Title))
        Assert.Equal({"", "a", "b"}, Rows(objForm).Take(3).Select(Function(r) r.LBL_TITLE.Text))
        ' After the insert, "last" has been dropped, so index 29 is empty.
        Assert.Equal("", g_tblCopyMethod(29).Title)

        ' Deleting slot 2, which now holds "a", is confirmed first, because that slot has content;
        ' "b" then moves up to slot 2 and slot 3 becomes empty.
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            AnswerMessage(DialogResult.Yes, objMessages)
                                            objDialog.MNU_ROW_DEL.PerformClick()
                                        End Sub)
        Rows(objForm)(1).CMS_UPDATE.PerformClick()

        Assert.Equal({"", "b", ""}, g_tblCopyMethod.Take(3).Select(Function(m) m.Title))
        Assert.Equal({"", "b", ""}, Rows(objForm).Take(3).Select(Function(r) r.LBL_TITLE.Text))
        Assert.Equal("B", g_tblCopyMethod(1).Body)
        Assert.Equal(2, objMessages.Count)
        Assert.Contains("最終のNo.に登録されていた内容が失われます", objMessages(0))
        Assert.Contains("現在のNo.に登録されていた内容が失われます", objMessages(1))
        objForm.Close()
    End Sub
End Class
