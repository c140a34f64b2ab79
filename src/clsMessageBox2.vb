''' <summary>
''' Wraps the display of a modal message dialog, choosing between two dialog forms and falling back
''' to the standard MessageBox when anything throws. Each DialogShow call copies the message, title,
''' buttons, icon and default button into a new dlgMessageBox2D or dlgMessageBox2. It then shows
''' that dialog modally, either over an owner form or centred on the screen, and returns the
''' dialog's prpReturnValue. Which form is used depends on state set through
''' prpDetailFormLimitCharCnt and prpUseDetailForm, so those setters must run before the calls they
''' should affect. DialogShowTm always uses the plain dialog and also passes an interval to it.
''' </summary>
Public Class clsMessageBox2
    ''' <summary>
    ''' Owner used by the DialogShow overload that takes no form. Only the constructors set it, and
    ''' it stays Nothing when the parameterless constructor is used.
    ''' </summary>
    Private g_objOwnerForm As Form = Nothing

    ''' <summary>
    ''' Message length above which DialogShow switches to the detailed dialog. The test is strictly
    ''' greater, so with the default 300 a 300-character message still gets dlgMessageBox2 and a
    ''' 301-character one gets dlgMessageBox2D.
    ''' </summary>
    Private g_intDetailFormLimitCharCnt As Integer = 300
    ''' <summary>
    ''' When True, DialogShow uses the detailed dialog for every message, whatever its length.
    ''' </summary>
    Private g_blnUseDetailForm As Boolean = False

    ''' <summary>
    ''' Stores no owner, so the owner-less DialogShow overload hands Nothing to FP_CanUseOwnerForm.
    ''' </summary>
    Public Sub New()
        g_objOwnerForm = Nothing
    End Sub

    ''' <summary>
    ''' Stores the form that the owner-less DialogShow overload tests with FP_CanUseOwnerForm and,
    ''' if it passes, shows its dialog over and then refreshes.
    ''' </summary>
    Public Sub New(ByRef objOwner As Form)
        g_objOwnerForm = objOwner
    End Sub

    ''' <summary>
    ''' Shows the message over the owner passed to this call rather than the stored one. A Nothing
    ''' message throws at Length and ends in the Catch, where the standard MessageBox is shown with
    ''' the same arguments.
    ''' </summary>
    Public Function DialogShow(ByRef objOwner As Form, ByVal strMessage As String, Optional ByVal strTitle As String = "", Optional ByVal intButtons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal intIcon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal intDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Try
            ' A long message, or any message once prpUseDetailForm is True, takes the detailed
            ' dialog.
            If (strMessage.Length > g_intDetailFormLimitCharCnt) OrElse (g_blnUseDetailForm = True) Then
                ' Using disposes the dialog after the Return below has read its result, so each
                ' call works on a fresh form.
                Using objMessageBox2D As New dlgMessageBox2D
                    With objMessageBox2D
                        .prpMessage = strMessage
                        .prpTitle = strTitle
                        .prpButtons = intButtons
                        .prpIcon = intIcon
                        .prpDefault = intDefault

                        ' The dialog is parented and centred on the owner only when the owner
                        ' passes this check. Otherwise it is shown without an owner and centred on
                        ' the screen.
                        If (modMessageBox2.FP_CanUseOwnerForm(objOwner) = True) Then
                            .StartPosition = FormStartPosition.CenterParent    'de todos modos, se centra según Owner-pasado
                            .ShowDialog(objOwner)
                            ' Forces the owner to repaint at once after the modal dialog closes,
                            ' so the area the dialog covered is redrawn before control returns.
                            objOwner.Refresh()

                        Else
                            .StartPosition = FormStartPosition.CenterScreen
                            .ShowDialog()
                        End If

                        '...con esta llamada parece que se produce menos "parpadeo", dandole
                        ' la oportunidad al sistema a redibujar el Form2, supongo... 
                        Application.DoEvents()

                        ' The result comes from prpReturnValue, read after ShowDialog returns. The
                        ' value ShowDialog itself returns is discarded, so the dialog form must
                        ' store the user's choice in that property.
                        Return .prpReturnValue
                    End With     'objMessageBox2D
                End Using        'objMessageBox2D

            Else
                Using objMessageBox2 As New dlgMessageBox2
                    With objMessageBox2
                        .prpMessage = strMessage
                        .prpTitle = strTitle
                        .prpButtons = intButtons
                        .prpIcon = intIcon
                        .prpDefault = intDefault

                        If (FP_CanUseOwnerForm(objOwner) = True) Then
                            .StartPosition = FormStartPosition.CenterParent
                            .ShowDialog(objOwner)
                            objOwner.Refresh()

                        Else
                            .StartPosition = FormStartPosition.CenterScreen
                            .ShowDialog()
                        End If

                        Application.DoEvents()

                        Return .prpReturnValue
                    End With     'objMessageBox2
                End Using        'objMessageBox2
            End If

        Catch ExpError As Exception
            'en el caso de error muy grave... (poco probable), volvemos al comportamiento
            'anterior (standard) del VBMsgBox

            Return MessageBox.Show(strMessage, strTitle, intButtons, intIcon, intDefault)
        End Try

    End Function

    ''' <summary>
    ''' Uses the same branching as the overload above, but takes the owner from the field set by the
    ''' constructor.
    ''' </summary>
    Public Function DialogShow(ByVal strMessage As String, Optional ByVal strTitle As String = "", Optional ByVal intButtons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal intIcon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal intDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Try
            If (strMessage.Length > g_intDetailFormLimitCharCnt) OrElse (g_blnUseDetailForm = True) Then
                Using objMessageBox2D As New dlgMessageBox2D
                    With objMessageBox2D
                        .prpMessage = strMessage
                        .prpTitle = strTitle
                        .prpButtons = intButtons
                        .prpIcon = intIcon
                        .prpDefault = intDefault

                        ' After the parameterless constructor g_objOwnerForm is Nothing, and the
                        ' choice between the two branches then rests on what FP_CanUseOwnerForm
                        ' returns for it.
                        If (FP_CanUseOwnerForm(g_objOwnerForm) = True) Then
                            .StartPosition = FormStartPosition.CenterParent
                            .ShowDialog(g_objOwnerForm)
                            g_objOwnerForm.Refresh()

                        Else
                            .StartPosition = FormStartPosition.CenterScreen
                            .ShowDialog()
                        End If

                        Application.DoEvents()
                        Return .prpReturnValue
                    End With     'objMessageBox2D
                End Using        'objMessageBox2D

            Else                  'dialogo menos extenso
                Using objMessageBox2 As New dlgMessageBox2
                    With objMessageBox2
                        .prpMessage = strMessage
                        .prpTitle = strTitle
                        .prpButtons = intButtons
                        .prpIcon = intIcon
                        .prpDefault = intDefault

                        If (modMessageBox2.FP_CanUseOwnerForm(g_objOwnerForm) = True) Then
                            .StartPosition = FormStartPosition.CenterParent
                            .ShowDialog(g_objOwnerForm)
                            g_objOwnerForm.Refresh()

                        Else
                            .StartPosition = FormStartPosition.CenterScreen
                            .ShowDialog()
                        End If

                        Application.DoEvents()
                        Return .prpReturnValue
                    End With     'objMessageBox2
                End Using        'objMessageBox2
            End If

        Catch ExpError As Exception
            'en caso de error muy grave, volvemos al comportamiento anterior (standard):
            Return MessageBox.Show(strMessage, strTitle, intButtons, intIcon, intDefault)
        End Try

    End Function

    ''' <summary>
    ''' Always uses the plain dlgMessageBox2, whatever the message length or prpUseDetailForm.
    ''' Unlike DialogShow, it requires a title, buttons and an icon. On any exception it falls back
    ''' to the standard MessageBox, which receives no interval.
    ''' </summary>
    Public Function DialogShowTm(ByRef objOwner As Form, ByVal strMessage As String, ByVal intInterval As Integer, ByVal strTitle As String, ByVal intButtons As MessageBoxButtons, ByVal intIcon As MessageBoxIcon, Optional ByVal intDefault As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Try
            Using objMessageBox2 As New dlgMessageBox2
                With objMessageBox2
                    .prpMessage = strMessage
                    .prpTitle = strTitle
                    .prpButtons = intButtons
                    .prpIcon = intIcon
                    .prpDefault = intDefault
                    ' The interval reaches the dialog unchanged, since this method makes no range
                    ' check.
                    .prpInterval = intInterval

                    If (modMessageBox2.FP_CanUseOwnerForm(objOwner) = True) Then
                        .StartPosition = FormStartPosition.CenterParent
                        .ShowDialog(objOwner)
                        objOwner.Refresh()
                    Else
                        .StartPosition = FormStartPosition.CenterScreen
                        .ShowDialog()
                    End If

                    Application.DoEvents()
                    Return .prpReturnValue
                End With     'objMessageBox2
            End Using        'objMessageBox2

        Catch ExpError As Exception
            'el caso de error muy grave, volvemos al comportamiento anterior (standard):

            Return MessageBox.Show(strMessage, strTitle, intButtons, intIcon, intDefault)
        End Try
    End Function

    ''' <summary>
    ''' Write-only and per instance, it affects the DialogShow calls made after it is set. With 0,
    ''' any message of one or more characters gets the detailed dialog, and a negative value sends
    ''' even an empty message there.
    ''' </summary>
    Public WriteOnly Property prpDetailFormLimitCharCnt() As Integer
        Set(ByVal value As Integer)
            g_intDetailFormLimitCharCnt = value
        End Set
    End Property

    ''' <summary>
    ''' Write-only switch that both DialogShow overloads read on every call. DialogShowTm never
    ''' reads it.
    ''' </summary>
    Public WriteOnly Property prpUseDetailForm() As Boolean
        Set(ByVal value As Boolean)
            g_blnUseDetailForm = value
        End Set
    End Property

End Class       'clsMessageBox2
