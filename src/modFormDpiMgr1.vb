''' <summary>
''' The forms have AutoScaleMode None: this scales a form and its controls by the screen's DPI over
''' 96 (nothing changes at 96). A control is scaled once only, so a second call after controls
''' were added scales just the new ones.
''' </summary>
Module modFormDpiMgr1
    Private Const g_cnsBaseDpi As Single = 96.0!

    Private ReadOnly g_objScaled As New Runtime.CompilerServices.ConditionalWeakTable(Of Control, Object)

    Friend Sub GP_AdjustFormSizeByDpi(ByVal objForm As Form)
        Dim sngFactor As Single

        Using objGraphics As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            sngFactor = objGraphics.DpiX / g_cnsBaseDpi
        End Using
        If sngFactor = 1.0! Then Exit Sub

        GP_ScaleControl(objForm, New SizeF(sngFactor, sngFactor))
    End Sub

    Private Sub GP_ScaleControl(ByVal objControl As Control, ByVal objFactor As SizeF)
        Dim objDummy As Object = Nothing

        If g_objScaled.TryGetValue(objControl, objDummy) = False Then
            ' Scale also scales every child, which are then marked as done.
            objControl.Scale(objFactor)
            GP_MarkScaled(objControl)
        Else
            For Each objChild As Control In objControl.Controls
                GP_ScaleControl(objChild, objFactor)
            Next
        End If
    End Sub

    Private Sub GP_MarkScaled(ByVal objControl As Control)
        g_objScaled.Add(objControl, Nothing)
        For Each objChild As Control In objControl.Controls
            GP_MarkScaled(objChild)
        Next
    End Sub
End Module
