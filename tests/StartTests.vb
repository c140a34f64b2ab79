''' <summary>
''' Checks what the main form shows on start and what survives a close followed by a new start. Each
''' test empties the saved settings, starts the form and changes its entries, geometry or menu
''' state. It then closes the form, starts it again from the saved settings and asserts the restored
''' values. The second test also checks that a window saved far off-screen starts inside the working
''' area, and that the edit dialog returns to where it was last closed.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormShowsThirtyRowsAndRestoresWhatWasSavedOnClose()
        ClearSettings()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        ' The rows are the row controls in the split container's second panel, labelled "01"
        ' through "30".
        Dim objRows = objForm.SplitContainer1.Panel2.Controls.OfType(Of ucnVBTextCopyTool1)().ToList()
        Assert.Equal(30, objRows.Count)
        Assert.Equal("01", objRows.First().LBL_LABEL.Text)
        Assert.Equal("30", objRows.Last().LBL_LABEL.Text)
        ' The status text must end with the assembly's own version.
        Assert.EndsWith(" (Ver" & GetType(frmVBTextCopyTool1).Assembly.GetName().Version.ToString() & ")", objForm.STS_GUIDE.Text)

        ' Editing the shared table directly, rather than through the edit dialog, checks that
        ' closing the form writes the table to the settings.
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

    <Fact>
    Public Sub WindowsStartOnScreenAndTheEditDialogComesBackWhereItWasClosed()
        ClearSettings()
        ' This location lies outside the working area, and the form must be brought inside it when
        ' it starts.
        Global.VBTextCopyTool1.My.MySettings.Default.FormLocation1 = New Point(5000, 5000)
        Global.VBTextCopyTool1.My.MySettings.Default.FormSize1 = New Size(600, 500)
        Global.VBTextCopyTool1.My.MySettings.Default.Save()
        Dim objForm As frmVBTextCopyTool1 = StartMainForm()
        Dim objArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim objBounds As New List(Of Rectangle)
        Assert.True(objArea.Contains(objForm.Bounds))

        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            objBounds.Add(objDialog.Bounds)
                                            objDialog.Bounds = New Rectangle(70, 80, 650, 350)
                                            objDialog.BTN_CANCEL.PerformClick()
                                        End Sub)
        ' Row 0's context menu item opens the edit dialog. With no saved dialog bounds, the dialog
        ' starts inside the working area and centred horizontally on the main form.
        Rows(objForm)(0).CMS_UPDATE.PerformClick()
        Dim objParent As Rectangle = objForm.Bounds
        objForm.Close()

        objForm = StartMainForm()
        OnDialog(Of dlgVBTextCopyTool1)(Sub(objDialog)
                                            objBounds.Add(objDialog.Bounds)
                                            objDialog.BTN_CANCEL.PerformClick()
                                        End Sub)
        Rows(objForm)(0).CMS_UPDATE.PerformClick()

        Assert.True(objArea.Contains(objBounds(0)))
        ' Integer halving of both widths can leave the centres one pixel apart, so the range is -1
        ' to 1.
        Assert.InRange(objBounds(0).Left + objBounds(0).Width \ 2 - (objParent.Left + objParent.Width \ 2), -1, 1)
        Assert.Equal(New Rectangle(70, 80, 650, 350), objBounds(1))
        objForm.Close()
    End Sub
End Class
