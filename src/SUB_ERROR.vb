''' <summary>
''' Error logging shared by the modules: each call appends one tab-separated line to the file named
''' by strErrLog.
''' </summary>
Module SUB_ERROR

    '*******************************************************************************
    '　機能: エラー記録　日時,モジュール,処理,番号,内容をエラーログに1行追記して戻る
    '　　　  (内容の改行は空白にする)
    '　引数: モジュール名,処理名,エラー番号,エラー内容,オブジェクト
    '　戻値: なし
    '*******************************************************************************
    Public Sub SUB_ERROR_CHK(strModule As String, strProc As String, intNo As Integer, strDescription As String, objO As Object)
        ' CRLF is replaced before LF, so a Windows line break becomes one space, not two; a lone
        ' CR is kept.
        IO.File.AppendAllText(strErrLog, String.Join(vbTab, FNC_日付時間(), strModule, strProc, intNo, Replace(Replace(strDescription, vbCrLf, " "), vbLf, " ")) & vbCrLf)
    End Sub

End Module
