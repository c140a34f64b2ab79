''' <summary>
''' Drops clicks that a form should not act on: those that come before the form is shown, those
''' that repeat the last accepted click within the system's double-click time, and those that
''' were queued while a long action ran (OmitDoubleClick).
''' </summary>
Friend Class clsOmitDoubleClick2
    Private g_blnShown As Boolean = False
    Private g_blnOmit As Boolean = False
    Private g_objLastClick As Date = Date.MinValue

    ''' <summary>
    ''' blnEnabled is handed back True: the callers act on their clicks only while it is True.
    ''' </summary>
    Friend Sub New(ByVal objForm As Form, ByVal blnUse As Boolean, ByRef blnEnabled As Boolean)
        blnEnabled = blnUse
    End Sub

    Friend Property Shown() As Boolean
        Get
            Return g_blnShown
        End Get
        Set(ByVal value As Boolean)
            g_blnShown = value
        End Set
    End Property

    ''' <summary>
    ''' True drops every click until the messages queued meanwhile have been handled, that is
    ''' until the application is next idle.
    ''' </summary>
    Friend WriteOnly Property OmitDoubleClick() As Boolean
        Set(ByVal value As Boolean)
            If value = True AndAlso g_blnOmit = False Then
                AddHandler Application.Idle, AddressOf OnIdle
            End If
            g_blnOmit = value
        End Set
    End Property

    Private Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Application.Idle, AddressOf OnIdle
        g_blnOmit = False
    End Sub

    ''' <summary>
    ''' Returns True when the click is to be ignored. A cancel (blnCancel True) is not held to the
    ''' double-click time, only to the form being shown.
    ''' </summary>
    Friend Function CheckDoubleClick(ByVal blnCancel As Boolean) As Boolean
        If g_blnShown = False OrElse g_blnOmit = True Then Return True
        If blnCancel = False AndAlso _
           (Date.UtcNow - g_objLastClick).TotalMilliseconds < SystemInformation.DoubleClickTime Then Return True

        g_objLastClick = Date.UtcNow
        Return False
    End Function
End Class
