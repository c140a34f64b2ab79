''' <summary>
''' Writes entries to a file through MNU_EXPORT and reads them back through MNU_IMPORT.
''' AnswerFileDialog supplies the path before each menu click. The file holds a header line with the
''' two column names separated by a tab, followed by one line per slot. Tabs and line breaks inside
''' a body are written as \t and \n.
''' </summary>
Public Class ExportImportTests
    ''' <summary>
    ''' A GUID file name keeps each test's files apart within the shared ImportExportDir.
    ''' </summary>
    Private Shared Function NewFile() As String
        Return IO.Path.Combine(Global.VBTextCopyTool1.My.MySettings.Default.ImportExportDir, Guid.NewGuid().ToString("N") & ".dat")
    End Function

    ''' <summary>
    ''' Slot 4 is filled through the editor with an empty title, so its title becomes "abc", and its
    ''' LF-only break is written as \n, the same as the CRLF in slot 1.
    ''' </summary>
    <Fact>
    Public Sub ExportWritesOneLinePerSlotWithTabsAndLineBreaksEscaped()
        ClearSettings()
        SaveEntries("first", "a" & vbTab & "b" & vbCrLf & "c", "", "", "third", "plain")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)
        Dim strFile As String = NewFile()
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            objDialog.TXT_BODY.Text = "abc" & vbLf & "def"
                                            objDialog.BTN_OK.PerformClick()
                                        End Sub)
        Rows(objForm)(3).CMS_UPDATE.PerformClick()

        Assert.True(objForm.MNU_EXPORT.Visible)
        AnswerFileDialog(strFile, objMessages)
        objForm.MNU_EXPORT.PerformClick()

        Assert.Equal({"データファイルのエクスポートが完了しました。"}, objMessages)
        Dim strLines() As String = IO.File.ReadAllLines(strFile)
        ' 31 lines are the header plus one line for each of the 30 slots.
        Assert.Equal(31, strLines.Length)
        Assert.Equal("タイトル" & vbTab & "内容", strLines(0))
        Assert.Equal("first" & vbTab & "a\tb\nc", strLines(1))
        ' An empty slot is written as an empty line, with no tab.
        Assert.Equal("", strLines(2))
        Assert.Equal("third" & vbTab & "plain", strLines(3))
        Assert.Equal("abc" & vbTab & "abc\ndef", strLines(4))
        objForm.Close()
    End Sub

    ''' <summary>
    ''' The sequence is export, clear all (answered Yes), then import; this restores slot 2,
    ''' including the tab and CRLF in its body, and leaves slot 1 empty.
    ''' </summary>
    <Fact>
    Public Sub ImportReadsAnExportedFileBackIntoTheSameSlots()
        ClearSettings()
        SaveEntries("", "", "second", "x" & vbTab & "y" & vbCrLf & "z")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim strFile As String = NewFile()
        AnswerFileDialog(strFile, New List(Of String))
        objForm.MNU_EXPORT.PerformClick()
        Pump()
        AnswerMessage(DialogResult.Yes)
        objForm.MNU_CLEAR_ALL.PerformClick()
        Pump()

        AnswerFileDialog(strFile)
        objForm.MNU_IMPORT.PerformClick()

        Assert.Equal("second", Rows(objForm)(1).LBL_TITLE.Text)
        Assert.Equal("x" & vbTab & "y" & vbCrLf & "z", g_tblCopyMethod(1).Body)
        Assert.Equal("", g_tblCopyMethod(0).Title)
        objForm.Close()
    End Sub

    ''' <summary>
    ''' A header other than the expected column names is refused. A line without a tab is reported
    ''' by its record number, counting the header as record 1. In both cases no record is applied,
    ''' so slot 1 keeps "kept" even though "a" came first in the second file.
    ''' </summary>
    <Fact>
    Public Sub ImportRefusesAWrongHeaderOrARecordWithoutOneTabAndKeepsTheRows()
        ClearSettings()
        SaveEntries("kept", "body")
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objMessages As New List(Of String)
        Dim strWrongHeader As String = NewFile()
        Dim strWrongRecord As String = NewFile()
        IO.File.WriteAllLines(strWrongHeader, {"Title" & vbTab & "Body", "a" & vbTab & "b"})
        IO.File.WriteAllLines(strWrongRecord, {"タイトル" & vbTab & "内容", "a" & vbTab & "b", "no tab here"})

        For Each strFile As String In {strWrongHeader, strWrongRecord}
            AnswerMessage(DialogResult.Yes)
            AnswerFileDialog(strFile, objMessages)
            objForm.MNU_IMPORT.PerformClick()
            Pump()
        Next

        Assert.Equal({"このファイルの内容は本処理の形式ではありません。(見出しレコード)", "3レコード目：レコード形式が不正です。(項目数)"}, objMessages)
        Assert.Equal("kept", g_tblCopyMethod(0).Title)
        Assert.Equal("", g_tblCopyMethod(1).Title)
        objForm.Close()
    End Sub
End Class
