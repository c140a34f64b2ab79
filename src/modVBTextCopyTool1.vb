' Shared program state: name and title constants, the title/body record type and its array, one
' shared form reference, a message-box helper created at module load, and a routine for building
' multi-line messages.
Option Explicit On
Option Strict Off
Module modVBTextCopyTool1
    '////////////////////////////////////////////////////////////////////////////////
    'テキストコピーツール
    '////////////////////////////////////////////////////////////////////////////////
    '***デファインの宣言***
    '定数の宣言
    Friend Const  g_cnsProgID As String = "VBTextCopyTool1"
    Friend Const  g_cnsProgTitle As String = "テキストコピーツール"
    Friend Const  g_cnsNo As String = "No."
    '構造体の宣言(Type)
    Friend Structure g_typCopyMethod
        Public Title As String
        Public Body As String
    End Structure
    '***変数の宣言***
    Friend g_tblCopyMethod() As g_typCopyMethod    'テキストコピーツールのデータ配列
    '***オブジェクトの宣言***
    Friend g_frmVBTextCopyTool1 as frmVBTextCopyTool1 = Nothing             'テキストコピーツールフォーム
    Friend MessageBox2 As New clsMessageBox2

    ''' <summary>
    ''' Adds strText to strMessage on a line of its own.
    ''' </summary>
    Friend Sub GP_AppendMessage(ByRef strMessage As String, ByVal strText As String)
        ' A line break goes in only when text is already present, so the first line never starts
        ' with one: "" plus "A" gives "A", then "A" plus "B" gives "A", CRLF, "B".
        If strMessage.Length <> 0 Then strMessage &= vbCrLf
        strMessage &= strText
    End Sub
End Module
