' Main window of a tool that keeps a fixed-size list of titled text entries and copies an entry's
' body to the clipboard on request. The shared table g_tblCopyMethod holds the entries at indices
' 0 through g_intItemMax, and g_objUserControl holds one row control per index. GP_ShowForm and
' GP_ShowFormSUB push table contents into those rows, while GP_ShowClipboardText and
' GP_InsDelReDraw highlight rows whose body equals the current clipboard text. Form_Load rebuilds
' the table and rows from My.Settings, and Form_FormClosed writes them back. Menu handlers change
' the table by clearing it, by importing a tab-separated file, or through dialogs, and then
' redraw; SetCopy and EntryText take a row index and act on that single entry.
Imports VBTextCopyTool1.modFormDpiMgr1
Imports VBTextCopyTool1.modVBTextCopyTool1
Imports VBTextCopyTool1.modAdjustLocationSize

Public Class frmVBTextCopyTool1

    Private Const g_cnsDefaultGuide1 As String = "番号のあるテキストボックスをダブルクリックして内容を登録して下さい。"
    Private Const g_cnsDefaultGuide2 As String = "各行の「コピー」ボタンで登録したテキストがクリップボードにコピーされます。"
    Private Const g_cnsDefaultToolTip As String = "ダブルクリックすると登録フォームが表示されます。"
    Private Const g_cnsMenuTopMost As String = "最前面に表示(&T)"
    Private Const g_cnsMenuNotTopMost As String = "最前面を解除(&T)"
    Private Const g_cnsDocumentFile As String = "テキストコピーツール.txt"
    ''' <summary>
    ''' Highest row index, not a count: the default gives rows 0 to 29, thirty rows in all.
    ''' </summary>
    Private Const g_cnsDefaultItemMax As Integer = 29

    Private Const g_cnsFileFilter As String = "データファイル (*.dat)|*.dat"
    Private Const g_cnsFileExtention As String = "DAT"

    ''' <summary>
    ''' Two-character escapes written in place of line breaks and tabs in exported bodies, so each
    ''' entry fits on one tab-separated line; MNU_IMPORT_Click turns them back.
    ''' </summary>
    Private Const g_cnsExpRepCharCrLf As String = "\n"
    Private Const g_cnsExpRepCharTab As String = "\t"

    ''' <summary>
    ''' Header line of an export file; import rejects a file whose first line is not exactly this.
    ''' </summary>
    Private ReadOnly g_cnsTitleRecord As String = "タイトル" & vbTab & "内容"

    Private g_blnUseCheckDoubleClick As Boolean = False
    Private g_swFormTopMost As Boolean = False
    Private g_strDefaultGuide As String = g_cnsDefaultGuide1
    ''' <summary>
    ''' Index of the row last highlighted as holding the clipboard text, or -1 when none is; SetCopy
    ''' uses it to unhighlight the previous row.
    ''' </summary>
    Private g_IdxCopied As Integer = -1
    ''' <summary>
    ''' While True, a copy or reset message is on the status bar and GP_ShowDefaultStatusGuide will
    ''' not overwrite it; Timer1_Tick sets it back to False.
    ''' </summary>
    Private g_swUseTimer As Boolean = False
    Private g_intItemMax As Integer = g_cnsDefaultItemMax
    ''' <summary>
    ''' Folder offered by the import and export dialogs; it is loaded from settings, and Form_Shown
    ''' falls back to a Documents subfolder when it is still empty.
    ''' </summary>
    Private g_strImportExportDir As String = ""

    ''' <summary>
    ''' Registration dialog, created on first use in EntryText, reused afterwards, and disposed when
    ''' the form closes.
    ''' </summary>
    Private g_objTourokuForm As dlgVBTextCopyTool1 = Nothing
    Private g_objCBViewer As New MyClipboardViewer(Me)
    ''' <summary>
    ''' Row controls indexed like the table; Form_Load sizes the array to g_intItemMax + 1.
    ''' </summary>
    Private g_objUserControl() As ucnVBTextCopyTool1
    Private g_objOmitDoubleClick As clsOmitDoubleClick2


    Public Sub New()

        ' The clipboard handler is wired before the designer code runs, but it acts only once the
        ' double-click helper reports Shown, which Form_Shown sets last.
        AddHandler Me.g_objCBViewer.ClipboardHandler, AddressOf OnClipBoardChanged

        ' この呼び出しは、 Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Me.DesignMode = False Then
            ' The double-click helper is built only at run time, and each menu handler consults it
            ' before doing anything.
            Me.g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, Me.g_blnUseCheckDoubleClick)
            GP_AdjustFormSizeByDpi(Me)  'DPI変更対応フォームサイズ再調整
        End If
    End Sub

    ''' <summary>
    ''' Clipboard-change callback: refreshes the clipboard pane and row highlights, but only when
    ''' double-click checking is enabled and Form_Shown has finished.
    ''' </summary>
    Private Sub OnClipBoardChanged(ByVal sender As Object, ByVal args As ClipboardEventArgs)
        If Me.g_blnUseCheckDoubleClick = True AndAlso Me.g_objOmitDoubleClick.Shown = True Then
            Me.GP_ShowClipboardText()
        End If
    End Sub

    ''' <summary>
    ''' Persists state to My.Settings: the item count, all titles and bodies as two parallel string
    ''' collections, the import/export folder, bounds, splitter position and top-most flag; then
    ''' disposes the reused registration dialog.
    ''' </summary>
    Private Sub Form_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dim intItemMax As Integer
        Dim intCount As Integer

        If Me.g_swUseTimer = True Then Me.Timer1.Stop()

        With My.Settings
            ' The table's own bound is used rather than g_intItemMax, which MNU_CHANGE_MAX_Click
            ' may have just changed before closing; the whole current table is saved and Form_Load
            ' trims it to the new count. For example, shrinking from 29 to 9 saves 30 titles, and
            ' the next start keeps the first 10.
            intItemMax = g_tblCopyMethod.GetUpperBound(0)
            .ItemMax = Me.g_intItemMax

            .Title = New Specialized.StringCollection
            With .Title
                For intCount = 0 To intItemMax
                    .Add(g_tblCopyMethod(intCount).Title)
                Next
            End With

            .Body = New Specialized.StringCollection
            With .Body
                For intCount = 0 To intItemMax
                    .Add(g_tblCopyMethod(intCount).Body)
                Next
            End With

            .ImportExportDir = Me.g_strImportExportDir

            ' A minimized window's location and size are not its normal bounds, so the previously
            ' saved values are kept in that case.
            If Me.WindowState <> FormWindowState.Minimized Then
                .FormLocation1 = Me.Location
                .FormSize1 = Me.Size
            End If

            .SplitterDistance = Me.SplitContainer1.SplitterDistance

            .TopMost = Me.g_swFormTopMost

            .Save()
        End With

        Try
            If Me.g_objTourokuForm IsNot Nothing Then
                Me.g_objTourokuForm.Dispose()
            End If
        Finally
            ' The field is cleared even if Dispose throws.
            Me.g_objTourokuForm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Startup: migrates settings once when UpdateRequired is set, restores bounds, rebuilds the
    ''' table from the saved Title and Body collections, creates one row control per index stacked
    ''' top to bottom, then shows the rows and the current clipboard state.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim objSettings As My.MySettings
        Dim intY As Integer
        Dim intRecCount As Integer
        Dim strTitle As String

        ' Export, import and reset menus stay hidden until there is something to export, the form
        ' has been shown, or text is on the clipboard.
        Me.MNU_RESET_COPY.Visible = False
        Me.MNU_EXPORT.Visible = False
        Me.MNU_IMPORT.Visible = False

        modVBTextCopyTool1.g_frmVBTextCopyTool1 = Me

        Me.MenuStrip1.CanOverflow = True

        intRecCount = 0

        '設定値取得
        objSettings = My.Settings
        With objSettings
            If .UpdateRequired = True Then
                .Upgrade()
                .UpdateRequired = False
            End If

            'フォーム座標調整
            GP_FormAdjustLocationSize1(Me, .FormLocation1, .FormSize1, Me.Size)

            'コピー登録件数を取得
            Me.g_intItemMax = .ItemMax
            ' A missing or non-positive saved count falls back to the default of 29.
            If Me.g_intItemMax <= 0 Then Me.g_intItemMax = g_cnsDefaultItemMax

            ' The table must exist with max + 1 empty entries before the saved collections are
            ' copied in; entries the settings lack stay as empty strings.
            Call GP_ClearItemTable()

            'タイトルテーブルに設定値セット
            If .Title IsNot Nothing AndAlso .Body IsNot Nothing Then
                intRecCount = 0

                For Each strTitle In .Title
                    g_tblCopyMethod(intRecCount).Title = strTitle

                    intRecCount += 1
                    If intRecCount > Me.g_intItemMax Then Exit For
                Next

                intRecCount = 0
                For Each strTitle In .Body
                    ' Saved bodies go through FP_ReplaceControlChars so that a bare LF becomes
                    ' CRLF, the line break that export escapes.
                    g_tblCopyMethod(intRecCount).Body = FP_ReplaceControlChars(strTitle)

                    intRecCount += 1
                    If intRecCount > Me.g_intItemMax Then Exit For
                Next
            End If

            ' Concatenating with an empty string turns a Nothing setting into an empty string.
            Me.g_strImportExportDir = "" & .ImportExportDir

        End With

        ReDim Me.g_objUserControl(Me.g_intItemMax)

        intY = 0
        ' Each row control gets its index and is placed directly below the previous one, so the
        ' stacked rows are as tall as the sum of their heights.
        For intRecCount = 0 To Me.g_intItemMax
            Me.g_objUserControl(intRecCount) = New ucnVBTextCopyTool1(intRecCount)
            Me.SplitContainer1.Panel2.Controls.Add(Me.g_objUserControl(intRecCount))
            With Me.g_objUserControl(intRecCount)
                .Top = intY
                intY += .Height
                .Left = 4
            End With
        Next

        'DPi変更に対応してユーザーコントロール用フォームサイズ再調整
        GP_AdjustFormSizeByDpi(Me)

        Me.g_IdxCopied = -1
        Me.g_swUseTimer = False

        Call GP_ShowForm()
        ' GP_ShowClipboardText ends by writing the default guide, since g_swUseTimer is False
        ' here; the version suffix is then appended to that guide text.
        Call GP_ShowClipboardText()

        With Me.STS_GUIDE
            .Text = .Text & " (Ver" & My.Application.Info.Version.ToString() & ")"
        End With

        ' Zero means no value was saved. The setter throws when the distance does not fit the
        ' current size, and the designer value is kept then. It is set after the status text,
        ' whose new height under Mono would rescale a distance set before it.
        If objSettings.SplitterDistance <> 0 Then
            Try
                Me.SplitContainer1.SplitterDistance = objSettings.SplitterDistance
            Catch ex As Exception
            End Try

        End If

    End Sub


    ''' <summary>
    ''' Runs after the window first appears: makes sure the import/export folder exists, enables the
    ''' import menu, applies the saved top-most state, and only then lets clipboard notifications
    ''' through.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown

        If Me.g_strImportExportDir.Length = 0 Then
            Call GP_SetDefaultDir()
        End If

        ' A failure to create the folder is ignored here.
        Try
            If IO.Directory.Exists(Me.g_strImportExportDir) = False Then
                IO.Directory.CreateDirectory(Me.g_strImportExportDir)
            End If
        Catch ex As Exception

        End Try

        Me.MNU_IMPORT.Visible = True

        Call GP_SetFormTopMost(My.Settings.TopMost)

        ' Pending messages are processed before Shown is set, so events queued during startup run
        ' while clipboard notifications are still suppressed.
        Application.DoEvents()

        Me.g_objOmitDoubleClick.Shown = True
    End Sub

    ''' <summary>
    ''' Lets the user pick a new row count; accepting closes the form, so Form_FormClosed saves the
    ''' new count and the next start rebuilds the table and rows at that size.
    ''' </summary>
    Private Sub MNU_CHANGE_MAX_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_CHANGE_MAX.Click

        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        ' Top-most is dropped while the dialog is open and restored afterwards; the other
        ' dialog-opening handlers follow the same pattern.
        If Me.g_swFormTopMost = True Then Me.TopMost = False

        Using objChangeMax As New dlgVBTextCopyTool1_Max(Me.g_intItemMax)
            With objChangeMax
                .prpItemMax = Me.g_intItemMax

                Call .ShowDialog(Me)

                If .prpUpdate = True Then
                    Me.g_intItemMax = .prpItemMax
                    Me.Close()
                End If
            End With
        End Using

        If Me.g_swFormTopMost = True Then Me.TopMost = True

    End Sub


    ''' <summary>
    ''' Reopens the move dialog after each accepted change and redraws the rows and clipboard
    ''' highlight from the table each time; the loop ends at the first dialog closed without an
    ''' update.
    ''' </summary>
    Private Sub MNU_CHANGE_POS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_CHANGE_POS.Click

        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        If Me.g_swFormTopMost = True Then Me.TopMost = False

        Do
            Using objMove As New dlgVBTextCopyTool1_Move(Me.g_intItemMax)
                With objMove
                    Call .ShowDialog(Me)

                    If .prpUpdate = True Then
                        Call Me.GP_ShowForm()
                        Call Me.GP_ShowClipboardText()
                    Else
                        Exit Do
                    End If
                End With
            End Using
        Loop

        If Me.g_swFormTopMost = True Then Me.TopMost = True
    End Sub

    ''' <summary>
    ''' After confirmation, empties the clipboard if it holds text and resets every entry to empty
    ''' strings before redrawing.
    ''' </summary>
    Private Sub MNU_CLEAR_ALL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_CLEAR_ALL.Click

        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        If MessageBox2.DialogShow(Me, _
                                  "登録されている全内容を消去します。" & vbCrLf & "よろしいですね？", _
                                  "テキストコピーツール", _
                                  MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Information, _
                                  MessageBoxDefaultButton.Button1 _
                                  ) = Windows.Forms.DialogResult.Yes Then

            Me.g_objOmitDoubleClick.OmitDoubleClick = True

            If Clipboard.ContainsText = True Then Clipboard.Clear()
            Call Me.GP_ClearItemTable()
            Call Me.GP_ShowForm()
        End If

    End Sub

    ''' <summary>
    ''' Writes the table as a text file in the system default encoding: the header line, then one
    ''' line per index from 0 to g_intItemMax. A row with an empty title is written as an empty
    ''' line, which keeps later rows at their positions; otherwise the line is the title, a tab, and
    ''' the body with tabs and CRLF escaped. For example, a body of a, CRLF, b, tab, c is written as
    ''' a\nb\tc.
    ''' </summary>
    Private Sub MNU_EXPORT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_EXPORT.Click

        Dim strExportFilename As String
        Dim strFilename As String

        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        ' The suggested name carries a yyyyMMddHHmmss timestamp, so repeated exports get distinct
        ' default names.
        strExportFilename = "テキストコピーツールデータ(" & Now.ToString("yyyyMMddHHmmss") & ").dat"
        strFilename = String.Empty


        Using objFiledlg As New SaveFileDialog

            With objFiledlg
                .Title = "現在表示中のテキストデータセットのエクスポート(退避)"
                .Filter = g_cnsFileFilter
                .InitialDirectory = Me.g_strImportExportDir
                .RestoreDirectory = True
                .FileName = strExportFilename
                .DefaultExt = g_cnsFileExtention
                .ValidateNames = True
                .DereferenceLinks = True
                .CheckPathExists = True
                .OverwritePrompt = True


                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    strFilename = .FileName
                Else
                    Exit Sub
                End If
            End With
        End Using

        Me.g_objOmitDoubleClick.OmitDoubleClick = True

        Try
            ' False means an existing file is overwritten once the dialog's overwrite prompt has
            ' been accepted.
            Using sw As New IO.StreamWriter(strFilename, False, System.Text.Encoding.Default)
                With sw
                    Dim strRecord As String
                    Dim strData As String
                    Dim intCount As Integer

                    .WriteLine(Me.g_cnsTitleRecord)

                    For intCount = 0 To Me.g_intItemMax
                        strRecord = String.Empty

                        With g_tblCopyMethod(intCount)
                            If .Title.Length <> 0 Then
                                strData = .Body.Replace(vbTab, g_cnsExpRepCharTab).Replace(vbCrLf, g_cnsExpRepCharCrLf)
                                strRecord = .Title & vbTab & strData
                            End If
                        End With
                        .WriteLine(strRecord)
                    Next

                    .Close()
                End With

            End Using

            MessageBox2.DialogShow(Me, _
                                      "データファイルのエクスポートが完了しました。", _
                                      "テキストコピーツール", _
                                      MessageBoxButtons.OK, _
                                      MessageBoxIcon.Information, _
                                      MessageBoxDefaultButton.Button1 _
                                      )

            ' The folder is remembered only after a successful write, and Form_FormClosed saves
            ' it.
            Me.g_strImportExportDir = IO.Path.GetDirectoryName(strFilename)

        Catch ex As Exception
            MessageBox2.DialogShow(Me, _
                                      "データファイルのエクスポートに失敗しました。" & vbCrLf & ex.Message, _
                                      "テキストコピーツール", _
                                      MessageBoxButtons.OK, _
                                      MessageBoxIcon.Error, _
                                      MessageBoxDefaultButton.Button1 _
                                      )

        End Try

    End Sub

    ''' <summary>
    ''' Opens the help document stored next to the executable.
    ''' </summary>
    Private Sub MNU_HELP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_HELP.Click
        Dim strDir As String

        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        strDir = My.Application.Info.DirectoryPath
        ' Adds a trailing separator unless one is present, so the document name can be appended
        ' directly.
        If strDir.EndsWith(System.IO.Path.DirectorySeparatorChar) = False Then
            strDir &= System.IO.Path.DirectorySeparatorChar
        End If

        Try
            ' Mono opens no document with Process.Start: on Linux, xdg-open is handed the file.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", """" & strDir & g_cnsDocumentFile & """")
            Else
                Process.Start(strDir & g_cnsDocumentFile)
            End If
        Catch ex As Exception
            MessageBox2.DialogShow(Me, _
                                    ex.Message, _
                                    "VBTextCopyTool1", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Warning, _
                                    MessageBoxDefaultButton.Button1 _
                                    )
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the table with the contents of an exported file. Parsing fills a separate table,
    ''' and g_tblCopyMethod is replaced only when the whole read succeeds, so any error leaves the
    ''' current entries untouched.
    ''' </summary>
    Private Sub MNU_IMPORT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_IMPORT.Click

        Dim intCount As Integer
        Dim intCountRec As Integer
        Dim strDefFilename As String
        Dim strFilename As String
        Dim strErrMessage As String
        Dim tblMethod() As g_typCopyMethod

        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        ' Counts entries with a title; the overwrite warning is shown only when at least one
        ' exists.
        intCountRec = 0
        intCount = 0
        For intCount = 0 To Me.g_intItemMax
            If g_tblCopyMethod(intCount).Title.Length <> 0 Then intCountRec += 1
        Next

        If intCountRec <> 0 Then
            If MessageBox2.DialogShow(Me, _
                              "インポートを行なうと現在表示されている内容は消去されます。" & vbCrLf & "よろしいですね？", _
                              "テキストコピーツール", _
                              MessageBoxButtons.YesNo, _
                              MessageBoxIcon.Information, _
                              MessageBoxDefaultButton.Button1 _
                              ) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        strDefFilename = "テキストコピーツールデータ.dat"
        strFilename = String.Empty

        Using objFiledlg As New OpenFileDialog

            With objFiledlg
                .Title = "テキストデータセットのインポート(復旧)"
                .Filter = g_cnsFileFilter
                .InitialDirectory = Me.g_strImportExportDir
                .RestoreDirectory = True
                .FileName = strDefFilename
                .DefaultExt = g_cnsFileExtention
                .ValidateNames = True
                .DereferenceLinks = True
                .CheckPathExists = True
                .CheckFileExists = True
                .Multiselect = False

                ' The dialog is owned by the top-level control, which is repainted and given a
                ' DoEvents pass after the dialog closes, before parsing starts.
                Dim objResult As System.Windows.Forms.DialogResult = .ShowDialog(Me.TopLevelControl)

                Me.TopLevelControl.Refresh()
                Application.DoEvents()

                If objResult = Windows.Forms.DialogResult.OK Then
                    strFilename = .FileName
                Else
                    Exit Sub
                End If
            End With
        End Using

        Me.g_objOmitDoubleClick.OmitDoubleClick = True

        strErrMessage = String.Empty
        ' The new table has the same size as the current one and starts fully empty, so a file
        ' with fewer lines leaves the remaining rows empty.
        ReDim tblMethod(Me.g_intItemMax)
        For intCount = 0 To Me.g_intItemMax
            tblMethod(intCount).Title = String.Empty
            tblMethod(intCount).Body = String.Empty
        Next

        intCount = 0

        Try
            Using sr As New IO.StreamReader(strFilename, System.Text.Encoding.Default)
                Dim strRecord As String
                Dim intLinCount As Integer
                Dim strTitle As String
                Dim strData As String
                Dim strSplit() As String

                ' The line counter starts at 1 for the header, so the first entry is reported as
                ' record 2.
                intLinCount = 1

                With sr
                    strRecord = .ReadLine()
                    ' An empty file returns Nothing here, which VB compares as an empty string, so
                    ' it also gets the header error.
                    If strRecord = Me.g_cnsTitleRecord Then
                        Do While .EndOfStream = False
                            intLinCount += 1
                            strRecord = .ReadLine()

                            strTitle = String.Empty : strData = String.Empty
                            ' Empty lines become empty entries, mirroring how export writes rows
                            ' without a title.
                            If strRecord.Length <> 0 Then
                                strSplit = strRecord.Split(CChar(vbTab))
                                ' Exactly one tab is required: a title or body with its own tab
                                ' splits into three or more fields and stops the import, reporting
                                ' the line number.
                                If strSplit.GetUpperBound(0) <> 1 Then
                                    strErrMessage = CStr(intLinCount) & "レコード目：レコード形式が不正です。(項目数)"
                                    Exit Do
                                End If
                                strTitle = strSplit(0)
                                strData = strSplit(1)
                            End If

                            tblMethod(intCount).Title = strTitle
                            ' Escapes are undone in the opposite order from export: \n becomes
                            ' CRLF first, then \t becomes a tab. A line of Greet, tab, Hi\nthere
                            ' gives the title Greet and the body Hi, CRLF, there.
                            tblMethod(intCount).Body = strData.Replace(g_cnsExpRepCharCrLf, vbCrLf).Replace(g_cnsExpRepCharTab, vbTab)
                            intCount += 1
                            ' Lines beyond index g_intItemMax are not read.
                            If intCount > Me.g_intItemMax Then Exit Do
                        Loop
                    Else
                        strErrMessage = "このファイルの内容は本処理の形式ではありません。(見出しレコード)"
                    End If
                    .Close()
                End With
            End Using

            If strErrMessage.Length <> 0 Then
                MessageBox2.DialogShow(Me, _
                                       strErrMessage, _
                                       "テキストコピーツール", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1 _
                                       )
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox2.DialogShow(Me, _
                                   "データファイルのインポートに失敗しました。" & vbCrLf & ex.Message, _
                                   "テキストコピーツール", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1 _
                                   )
            Exit Sub
        End Try

        g_tblCopyMethod = tblMethod

        Call GP_ShowForm()
        Call GP_ShowClipboardText()
    End Sub

    ''' <summary>
    ''' Clears the clipboard and shows a confirmation that stays until Timer1 fires; with no text on
    ''' the clipboard, only a warning is shown.
    ''' </summary>
    Private Sub MNU_RESET_COPY_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_RESET_COPY.Click
        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        If Clipboard.ContainsText Then
            ' The flag keeps GP_ShowDefaultStatusGuide from replacing the message until
            ' Timer1_Tick runs.
            Me.g_swUseTimer = True
            Clipboard.Clear()
            Me.STS_GUIDE.Text = "コピー状態を解除しました。"
            ' Stopping first restarts the full interval when a message is already pending.
            If Me.Timer1.Enabled = True Then Me.Timer1.Stop()
            Me.Timer1.Start()
        Else
            MessageBox2.DialogShow(Me, _
                         "現在、コピーされたテキストはありません。", _
                         "VBTextCopyTool1", _
                         MessageBoxButtons.OK, _
                         MessageBoxIcon.Warning, _
                         MessageBoxDefaultButton.Button1 _
                         )
        End If

    End Sub


    Private Sub MNU_TOPMOST_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MNU_TOPMOST.Click
        If Me.g_objOmitDoubleClick.CheckDoubleClick(False) = True Then
            Exit Sub
        End If

        Call Me.GP_SetFormTopMost(Not Me.g_swFormTopMost)
    End Sub

    ''' <summary>
    ''' One-shot: the timer stops itself, releases the hold on the status message, and shows the
    ''' default guide at once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Me.Timer1.Stop()
        Me.g_swUseTimer = False
        Me.STS_GUIDE.Text = Me.g_strDefaultGuide
        Me.StatusStrip1.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Copies one entry's body to the clipboard, moves the highlight from the previous row to this
    ''' one, and shows a numbered message; for example, index 4 shows (05). The hold flag is set
    ''' before the clipboard changes, so the message survives any status refresh until Timer1 fires.
    ''' </summary>
    Friend Sub SetCopy(ByVal intIx As Integer)
        Dim strCopyText As String
        Dim strTitle As String
        strCopyText = g_tblCopyMethod(intIx).Body
        strTitle = g_tblCopyMethod(intIx).Title

        If Me.g_IdxCopied >= 0 Then Me.g_objUserControl(Me.g_IdxCopied).ChangeColor(False)

        Me.g_swUseTimer = True
        Me.g_IdxCopied = intIx

        Clipboard.SetText(strCopyText)
        Me.g_objUserControl(Me.g_IdxCopied).ChangeColor(True)
        Me.STS_GUIDE.Text = "(" & (intIx + 1).ToString("00") & ")" & "「" & strTitle & "」の内容をコピーしました。"
        If Me.Timer1.Enabled = True Then Me.Timer1.Stop()
        Me.Timer1.Start()

        Me.MNU_RESET_COPY.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the registration dialog for one row and acts on its result; any return value other
    ''' than 1, 2 or 3 changes nothing.
    ''' </summary>
    Friend Sub EntryText(ByVal intIx As Integer)
        If Me.g_swFormTopMost = True Then Me.TopMost = False

        If Me.g_objTourokuForm Is Nothing Then Me.g_objTourokuForm = New dlgVBTextCopyTool1(Me)
        With Me.g_objTourokuForm
            .prpIX = intIx
            .prpItemMax = Me.g_intItemMax
            Call .ShowDialog(Me)

            Select Case .prpReturnValue
                Case 1
                    '通常の登録処理
                    Call Me.GP_ShowForm()

                    ' If the edited row was the one copied, the clipboard holds its old text, so
                    ' it is emptied.
                    If intIx = Me.g_IdxCopied AndAlso Clipboard.ContainsText Then
                        Clipboard.Clear()
                    End If

                    Call Me.GP_ShowDefaultStatusGuide()

                Case 2
                    '一行追加
                    Call GP_InsertTable(intIx)

                Case 3
                    '一行削除
                    Call GP_DeleteTable(intIx)

            End Select
        End With

        If Me.g_swFormTopMost = True Then Me.TopMost = True

    End Sub

    ''' <summary>
    ''' Redraws every row from the table and shows the export menu only when at least one title is
    ''' set; row highlights are left as they are.
    ''' </summary>
    Private Sub GP_ShowForm()
        Dim intCount As Integer
        Dim intRecCount As Integer
        intRecCount = 0
        For intCount = 0 To Me.g_intItemMax
            If g_tblCopyMethod(intCount).Title.Length <> 0 Then intRecCount += 1
            Call Me.GP_ShowFormSUB(intCount)
        Next

        Me.MNU_EXPORT.Visible = (intRecCount <> 0)
    End Sub

    ''' <summary>
    ''' A titled row's tooltip shows its body; an empty row shows the hint to double-click.
    ''' </summary>
    Private Sub GP_ShowFormSUB(ByVal intIx As Integer)
        With Me.g_objUserControl(intIx)
            .prpTitle = g_tblCopyMethod(intIx).Title

            If g_tblCopyMethod(intIx).Title.Length <> 0 Then
                Me.ToolTip1.SetToolTip(.prpLabel, g_tblCopyMethod(intIx).Body)
            Else
                Me.ToolTip1.SetToolTip(.prpLabel, g_cnsDefaultToolTip)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shifts entries from intInsIx down one place and empties intInsIx; the entry at g_intItemMax
    ''' falls off the end. With max 29 and an insert at 3, entries 3 to 28 move to 4 to 29, and the
    ''' old entry 29 is lost.
    ''' </summary>
    Private Sub GP_InsertTable(ByVal intInsIx As Integer)
        Dim intCount As Integer
        For intCount = Me.g_intItemMax To intInsIx + 1 Step -1
            g_tblCopyMethod(intCount) = g_tblCopyMethod(intCount - 1)
        Next

        With g_tblCopyMethod(intInsIx)
            .Title = String.Empty
            .Body = String.Empty
        End With

        Call GP_InsDelReDraw(intInsIx)

    End Sub

    ''' <summary>
    ''' Shifts the entries after intDelIx up one place and empties the last index. With max 29 and a
    ''' delete at 3, entries 4 to 29 move to 3 to 28, and 29 becomes empty.
    ''' </summary>
    Private Sub GP_DeleteTable(ByVal intDelIx As Integer)
        Dim intCount As Integer
        For intCount = intDelIx To Me.g_intItemMax - 1
            g_tblCopyMethod(intCount) = g_tblCopyMethod(intCount + 1)
        Next
        With g_tblCopyMethod(Me.g_intItemMax)
            .Title = String.Empty
            .Body = String.Empty
        End With

        Call GP_InsDelReDraw(intDelIx)

    End Sub


    ''' <summary>
    ''' Redraws only from the changed index down, since rows above it did not move, and
    ''' re-highlights any redrawn row whose non-empty body equals the clipboard text; g_IdxCopied
    ''' takes the last such row.
    ''' </summary>
    Private Sub GP_InsDelReDraw(ByVal intCurrIx As Integer)
        Dim intCount As Integer = intCurrIx
        Dim strCBText As String = String.Empty

        If Clipboard.ContainsText() Then
            strCBText = Clipboard.GetText()
        End If

        Do While intCount <= Me.g_intItemMax
            Call Me.GP_ShowFormSUB(intCount)

            If g_tblCopyMethod(intCount).Body.Length <> 0 AndAlso g_tblCopyMethod(intCount).Body = strCBText Then
                Me.g_objUserControl(intCount).ChangeColor(True)
                Me.g_IdxCopied = intCount
            Else
                Me.g_objUserControl(intCount).ChangeColor(False)
            End If
            intCount += 1
        Loop

        ' The guide is refreshed only when the clipboard holds no text.
        If strCBText.Length = 0 Then
            Call Me.GP_ShowDefaultStatusGuide()
        End If

    End Sub


    ''' <summary>
    ''' Mirrors the clipboard text into TXT_CLIPBOARD and highlights every row whose non-empty body
    ''' equals it; g_IdxCopied ends at the last match, or at -1. Without text on the clipboard, all
    ''' highlights and the reset menu are cleared.
    ''' </summary>
    Private Sub GP_ShowClipboardText()
        Dim intCount As Integer
        If Clipboard.ContainsText Then
            Dim strCBText As String = Clipboard.GetText()

            Me.TXT_CLIPBOARD.Text = strCBText
            Me.g_IdxCopied = -1

            intCount = 0

            Do While intCount <= Me.g_intItemMax
                With g_tblCopyMethod(intCount)

                    ' The length check keeps rows with empty bodies from ever being highlighted.
                    If .Body.Length <> 0 AndAlso .Body = strCBText Then
                        Me.g_objUserControl(intCount).ChangeColor(True)
                        Me.g_IdxCopied = intCount
                    Else
                        Me.g_objUserControl(intCount).ChangeColor(False)
                    End If
                End With

                intCount += 1
            Loop

            Me.MNU_RESET_COPY.Visible = True
        Else
            Me.TXT_CLIPBOARD.Text = String.Empty
            intCount = 0
            Do While intCount <= Me.g_intItemMax
                Me.g_objUserControl(intCount).ChangeColor(False)
                intCount += 1
            Loop
            Me.g_IdxCopied = -1

            Me.MNU_RESET_COPY.Visible = False
        End If

        'デフォルトガイダンス
        Call Me.GP_ShowDefaultStatusGuide()
    End Sub

    ''' <summary>
    ''' Chooses the register hint when all titles are empty and the copy hint otherwise, and writes
    ''' it only when no timed message is showing.
    ''' </summary>
    Private Sub GP_ShowDefaultStatusGuide()
        Dim intCount As Integer
        Dim swFind As Boolean

        swFind = False
        For intCount = 0 To Me.g_intItemMax
            If g_tblCopyMethod(intCount).Title.Length <> 0 Then
                swFind = True
                Exit For
            End If
        Next

        If swFind = True Then
            Me.g_strDefaultGuide = g_cnsDefaultGuide2
        Else
            Me.g_strDefaultGuide = g_cnsDefaultGuide1
        End If

        If Me.g_swUseTimer = False Then
            Me.STS_GUIDE.Text = Me.g_strDefaultGuide
        End If
    End Sub

    ''' <summary>
    ''' Each LF becomes CRLF, so a body saved as a, LF, b is restored as a, CRLF, b.
    ''' </summary>
    Private Function FP_ReplaceControlChars(ByVal strInText As String) As String
        Return strInText.Replace(vbLf, vbCrLf)
    End Function

    ''' <summary>
    ''' Keeps the window, the flag and the menu in step; the menu text names the action a click
    ''' would take, the opposite of the current state.
    ''' </summary>
    Private Sub GP_SetFormTopMost(ByVal blnTopMost As Boolean)

        Me.TopMost = blnTopMost

        Me.g_swFormTopMost = blnTopMost

        If blnTopMost = True Then
            Me.MNU_TOPMOST.Text = g_cnsMenuNotTopMost
            Me.MNU_TOPMOST.ToolTipText = "現在、本ウィンドウは最前面に表示されています。" & vbCrLf & _
                                        "解除する場合はクリックして下さい。"
        Else
            Me.MNU_TOPMOST.Text = g_cnsMenuTopMost
            Me.MNU_TOPMOST.ToolTipText = "現在、本ウィンドウは最前面になっていません。" & vbCrLf & _
                                        "最前面表示にする場合はクリックして下さい。"
        End If
    End Sub


    ''' <summary>
    ''' ReDim replaces the table with g_intItemMax + 1 entries, and each gets empty strings, so code
    ''' reading .Title.Length or .Body.Length never meets Nothing.
    ''' </summary>
    Private Sub GP_ClearItemTable()

        ReDim g_tblCopyMethod(Me.g_intItemMax)
        Dim intCount As Integer
        For intCount = 0 To Me.g_intItemMax
            With g_tblCopyMethod(intCount)
                .Title = String.Empty
                .Body = String.Empty
            End With
        Next
    End Sub

    ''' <summary>
    ''' The default folder is a VBTextCopyTool1 subfolder of the user's Documents folder.
    ''' </summary>
    Private Sub GP_SetDefaultDir()
        Me.g_strImportExportDir = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "VBTextCopyTool1")
    End Sub

End Class
