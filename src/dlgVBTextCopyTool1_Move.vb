''' <summary>
''' Moves one copy item, title and body, between two slots of the shared g_tblCopyMethod table, with
''' both slots entered as one-based numbers. The constructor bounds both spinners by the item count,
''' Form_Load starts them at 1, and Form_Shown focuses the source spinner. GP_OK_Click checks the
''' pair, performs the move, sets the update flag and closes; the caller reads prpUpdate afterwards
''' to learn whether the table changed.
''' </summary>
Friend Class dlgVBTextCopyTool1_Move

    '2019/12/04 DPI設定対応

    Private g_objOmitDoubleClick As clsOmitDoubleClick2
    Private g_blnEnabledODC As Boolean = False
    Private g_intItemMax As Int32 = 0
    Private g_intItemCntMax As Int32 = 1
    Private g_swUpdate As Boolean = False

    '**********************************************************************
    '   機能　：コンストラクタ
    '   引数　：intItemMax アイテム最大数
    '   戻り値：
    '   備考　：明示的なパブリックコンストラクタ
    '   履歴　：
    '**********************************************************************
    Friend Sub New(ByVal intItemMax As Int32)
        InitializeComponent()
        If Me.DesignMode = True Then Exit Sub
        g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, g_blnEnabledODC)
        '   フォームの初期化処理を追加します。

        g_intItemMax = intItemMax
        ' A highest index of 9 gives 10 selectable positions, which become both spinners' Maximum.
        g_intItemCntMax = g_intItemMax + 1

        NUD_FROM.Maximum = g_intItemCntMax
        NUD_TO.Maximum = g_intItemCntMax
        GP_AdjustFormSizeByDpi(Me)
    End Sub

    'フォームロード時の処理
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        NUD_FROM.Value = 1
        NUD_TO.Value = 1
    End Sub

    'フォームの表示の終わった時にカーソルとフォーカスを制御する
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Activate()
        With Me.NUD_FROM
            .Select()
            ' Selects every digit of the value so typing replaces it.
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
            Me.BTN_OK.Focus()
            '保留イベント処理
            System.Windows.Forms.Application.DoEvents()
            Call GP_OK_Click()
        End If
    End Sub

    Private Sub GP_OK_Click()
        ' Positions are one-based, so entering 3 and 7 moves slot 2 into slot 6.
        Dim intFrom As Int32 = CType(NUD_FROM.Value - 1, Int32)
        Dim intTo As Int32 = CType(NUD_TO.Value - 1, Int32)
        ' An identical pair, a source without a title or a destination with a title each stop with
        ' a message and no change, so a move never overwrites an item.
        If intFrom = intTo Then
            Call MessageBox2.DialogShow(Me, "移動元／移動先が同じです。", "テキストコピーツール", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf g_tblCopyMethod(intFrom).Title.Length = 0 Then
            Call MessageBox2.DialogShow(Me, "移動元に内容が登録されていません。", "テキストコピーツール", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        ElseIf g_tblCopyMethod(intTo).Title.Length <> 0 Then
            Call MessageBox2.DialogShow(Me, "移動先に内容が登録されています。", "テキストコピーツール", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Copies before clearing the source; reversing the order would empty the item.
        g_tblCopyMethod(intTo).Title = g_tblCopyMethod(intFrom).Title
        g_tblCopyMethod(intTo).Body = g_tblCopyMethod(intFrom).Body
        g_tblCopyMethod(intFrom).Title = String.Empty
        g_tblCopyMethod(intFrom).Body = String.Empty
        g_swUpdate = True
        Me.Close()
    End Sub

    '***** プロパティの処理 *****
    '*****************************

    Friend WriteOnly Property prpItemMax() As Int32
        Set(ByVal Value As Int32)
            ' Only stores the value; the spinner bounds keep what the constructor set.
            g_intItemMax = Value
        End Set
    End Property

    Friend ReadOnly Property prpUpdate() As Boolean
        Get
            Return g_swUpdate
        End Get
    End Property
End Class
