''' <summary>
''' Lets the user change how many copy items the tool holds, showing a one-based count while storing
''' the highest zero-based index. The caller constructs it, sets prpItemMax so the old and new index
''' start equal, shows it, then reads prpUpdate and prpItemMax. On OK, GP_OK_Click rejects an
''' unchanged value, warns before dropping occupied slots of the shared g_tblCopyMethod table, and
''' after a final Yes stores the new index and sets the update flag.
''' </summary>
Friend Class dlgVBTextCopyTool1_Max

    '2019/12/04 DPI設定対応

    Private g_objOmitDoubleClick As clsOmitDoubleClick2
    Private g_blnEnabledODC As Boolean = False
    ''' <summary>
    ''' Stays -1 until prpItemMax is set, so the unchanged check compares against -1 until then.
    ''' </summary>
    Private g_intOldItemMax As Int32 = -1
    Private g_intNewItemMax As Int32 = -1
    Private g_swUpdate As Boolean = False

    '**********************************************************************
    '   機能　：コンストラクタ
    '   引数　：intItemMax アイテム最大数
    '   戻り値：
    '   備考　：明示的なパブリックコンストラクタ
    '   履歴　：V1.20 (2019/12/04) DPI設定対応
    '**********************************************************************
    Friend Sub New(ByVal intItemMax As Int32)
        InitializeComponent()
        If Me.DesignMode = True Then Exit Sub
        g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, g_blnEnabledODC)
        '   フォームの初期化処理を追加します。

        NUD_MAX.Value = intItemMax + 1
        GP_AdjustFormSizeByDpi(Me)

    End Sub

    'フォームの表示の終わった時にカーソルとフォーカスを制御する
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Activate()
        With Me.NUD_MAX
            .Select()
            ' Selects every digit of the value so typing replaces it instead of appending.
            .Select(0, .Value.ToString.Length)
        End With
        '   初期処理禁止解除
        g_objOmitDoubleClick.Shown = True
    End Sub

    'キャンセルボタン処理
    Private Sub BTN_CANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_CANCEL.Click
        ' Closing and OK both run only while g_blnEnabledODC is set and the double-click guard
        ' reports no repeat press.
        If g_blnEnabledODC Then
            If g_objOmitDoubleClick.CheckDoubleClick(True) = True Then Exit Sub
            Me.Close()
        End If
    End Sub

    'OKボタン処理
    Private Sub BTN_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BTN_OK.Click
        If g_blnEnabledODC Then
            If g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
            ' Moving focus to OK and flushing pending messages lets the spinner take in a typed
            ' value before GP_OK_Click reads it.
            Me.BTN_OK.Focus()
            '保留イベント処理
            System.Windows.Forms.Application.DoEvents()
            Call GP_OK_Click()
        End If
    End Sub

    Private Sub GP_OK_Click()
        Dim intRow As Int32 = Me.NUD_MAX.Value - 1
        Dim intIdx As Int32
        Dim intDelRecCount As Int32
        If intRow = g_intOldItemMax Then
            Call MessageBox2.DialogShow(Me, "値が変更されていません。", "テキストコピーツール", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Shrinking: with old index 9 and a new count of 6, intRow is 5 and slots 6 to 9 are
        ' scanned; a slot counts when its Title is non-empty.
        If intRow < g_intNewItemMax Then
            For intIdx = intRow + 1 To g_intOldItemMax
                With g_tblCopyMethod(intIdx)
                    If .Title.Length <> 0 Then intDelRecCount += 1
                End With
            Next ' intIdx
            If intDelRecCount <> 0 Then
                If MessageBox2.DialogShow(Me, "設定された新しい登録可能件数以降にコピーアイテムが登録されています。" & ControlChars.NewLine & _
                                                  "このまま登録すると件数指定以降のアイテムは削除されます。" & ControlChars.NewLine & ControlChars.NewLine & _
                                                  "削除されても構いませんか？", "テキストコピーツール", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
            End If
        End If
        ' Without Yes nothing is stored and prpUpdate stays False.
        If MessageBox2.DialogShow(Me, "表示されている最大件数に変更します。" & ControlChars.NewLine & _
                                "よろしいですね？" & ControlChars.NewLine & ControlChars.NewLine & _
                                "※変更した場合は本プログラムが一旦閉じられます。", "テキストコピーツール", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            g_intNewItemMax = intRow
            g_swUpdate = True
            Me.Close()
        End If
    End Sub

    '***** プロパティの処理 *****
    '*****************************

    Friend Property prpItemMax() As Int32
        Set(ByVal Value As Int32)
            ' Old and new index start equal, so an unconfirmed dialog hands back the value it was
            ' given.
            g_intOldItemMax = Value
            g_intNewItemMax = g_intOldItemMax
        End Set
        Get
            Return g_intNewItemMax
        End Get
    End Property

    Friend ReadOnly Property prpUpdate() As Boolean
        Get
            Return g_swUpdate
        End Get
    End Property
End Class
