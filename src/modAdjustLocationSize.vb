''' <summary>
''' Puts a window where and at the size it was saved. With nothing saved yet (an empty size), or a
''' saved place that no screen shows, the default size is used: the main window on the primary
''' screen's working area, a dialog centred on its parent, each kept inside the working area.
''' </summary>
Module modAdjustLocationSize
    Friend Sub GP_FormAdjustLocationSize1(ByVal objForm As Form, ByVal objLocation As Point, ByVal objSize As Size, ByVal objDefaultSize As Size)
        GP_FormAdjustLocationSize2(objForm, Nothing, objLocation, objSize, objDefaultSize)
    End Sub

    Friend Sub GP_FormAdjustLocationSize2(ByVal objForm As Form, ByVal objParentForm As Form, ByVal objLocation As Point, ByVal objSize As Size, ByVal objDefaultSize As Size)
        Dim objArea As Rectangle
        Dim objCentre As Rectangle

        objForm.StartPosition = FormStartPosition.Manual

        If objSize.IsEmpty = False AndAlso FP_IsOnScreen(New Rectangle(objLocation, objSize)) Then
            objForm.Location = objLocation
            objForm.Size = objSize
            Exit Sub
        End If

        If objParentForm Is Nothing Then
            objArea = Screen.PrimaryScreen.WorkingArea
            objCentre = objArea
        Else
            objArea = Screen.FromControl(objParentForm).WorkingArea
            objCentre = objParentForm.Bounds
        End If

        objForm.Size = objDefaultSize
        With objForm
            .Location = New Point(Math.Max(objArea.Left, Math.Min(objArea.Right - .Width, objCentre.Left + (objCentre.Width - .Width) \ 2)), _
                                  Math.Max(objArea.Top, Math.Min(objArea.Bottom - .Height, objCentre.Top + (objCentre.Height - .Height) \ 2)))
        End With
    End Sub

    Private Function FP_IsOnScreen(ByVal objBounds As Rectangle) As Boolean
        For Each objScreen As Screen In Screen.AllScreens
            If objScreen.WorkingArea.IntersectsWith(objBounds) Then Return True
        Next
        Return False
    End Function
End Module
