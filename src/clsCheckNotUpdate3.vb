''' <summary>
''' Watches a dialog's text boxes. NotUpdate turns True when their input changes, and a close
''' (Cancel, Escape or the close box) that would drop that input asks first; No keeps the dialog
''' open. Every path that closes after saving sets NotUpdate False first.
''' </summary>
Friend Class clsCheckNotUpdate3
    Private WithEvents g_objForm As Form
    Private g_blnNotUpdate As Boolean = False
    Private g_blnFatalError As Boolean = False
    Private g_blnRefused As Boolean = False

    Friend Sub New(ByVal objForm As Form, ByVal objOmitDoubleClick As clsOmitDoubleClick2, ByVal objOption As Object)
        g_objForm = objForm
        GP_WatchTextBoxes(objForm)
    End Sub

    Private Sub GP_WatchTextBoxes(ByVal objParent As Control)
        For Each objControl As Control In objParent.Controls
            If TypeOf objControl Is TextBoxBase Then
                AddHandler objControl.TextChanged, AddressOf OnTextChanged
            End If
            GP_WatchTextBoxes(objControl)
        Next
    End Sub

    Private Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        g_blnNotUpdate = True
    End Sub

    Private Sub g_objForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles g_objForm.FormClosing
        If g_blnFatalError = True OrElse g_blnNotUpdate = False Then Exit Sub

        ' Under Mono a Cancel button asks to close twice (its DialogResult, then its Close): one No
        ' answers both.
        If g_blnRefused = False Then
            If MessageBox2.DialogShow(g_objForm, "入力途中の内容は更新されませんがこのまま進めますか？", g_objForm.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                g_blnNotUpdate = False
                Exit Sub
            End If
            g_blnRefused = True
            g_objForm.BeginInvoke(New MethodInvoker(Sub() g_blnRefused = False))
        End If
        e.Cancel = True
    End Sub

    Friend Property NotUpdate() As Boolean
        Get
            Return g_blnNotUpdate
        End Get
        Set(ByVal value As Boolean)
            g_blnNotUpdate = value
        End Set
    End Property

    Friend WriteOnly Property FatalError() As Boolean
        Set(ByVal value As Boolean)
            g_blnFatalError = value
        End Set
    End Property
End Class
