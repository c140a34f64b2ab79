Public Class StartTests
    <Fact>
    Public Sub MainFormShowsThirtyRowsAndRestoresWhatWasSavedOnClose()
        ClearSettings()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objRows = objForm.SplitContainer1.Panel2.Controls.OfType(Of ucnVBTextCopyTool1)().ToList()
        Assert.Equal(30, objRows.Count)
        Assert.Equal("01", objRows.First().LBL_LABEL.Text)
        Assert.Equal("30", objRows.Last().LBL_LABEL.Text)
        Assert.EndsWith(" (Ver" & GetType(frmVBTextCopyTool1).Assembly.GetName().Version.ToString() & ")", objForm.STS_GUIDE.Text)

        g_tblCopyMethod(2).Title = "title"
        g_tblCopyMethod(2).Body = "line1" & vbCrLf & "line2"
        objForm.Location = New Point(30, 40)
        objForm.Size = New Size(600, 500)
        objForm.SplitContainer1.SplitterDistance = 120
        objForm.MNU_TOPMOST.PerformClick()
        Assert.True(objForm.TopMost)
        objForm.Close()

        objForm = StartMainForm()
        Assert.Equal("line1" & vbCrLf & "line2", g_tblCopyMethod(2).Body)
        Assert.Equal("title", objForm.SplitContainer1.Panel2.Controls.OfType(Of ucnVBTextCopyTool1)()(2).LBL_TITLE.Text)
        Assert.Equal(New Point(30, 40), objForm.Location)
        Assert.Equal(New Size(600, 500), objForm.Size)
        Assert.Equal(120, objForm.SplitContainer1.SplitterDistance)
        Assert.True(objForm.TopMost)
        Assert.Equal("最前面を解除(&T)", objForm.MNU_TOPMOST.Text)
        objForm.Close()
    End Sub
End Class
