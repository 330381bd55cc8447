Public Class FRM_MAIN

    '*******************************************************************************
    '　機能: 起動時に求人情報検索・一覧の画面を開く
    '　引数: なし
    '　戻値: なし
    '*******************************************************************************
    Private Sub FRM_MAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo Err

        SUB_GWB_CHK(FNC_URL_INPUT(GWB_LIST, My.Settings.strListUrl), 0)
        SUB_HIDE_HSCROLL_BAR(GWB_LIST)

        Exit Sub
Err:
        Call SUB_ERROR_CHK("FRM_MAIN", "FRM_MAIN_Load", Err.Number, Err.Description, Nothing)
    End Sub

    '*******************************************************************************
    '　機能: GWBの読込フラグ　番号 0:求人情報検索・一覧 1:求人票
    '　　　  遷移開始で全て False、各イベントでそれぞれ True
    '*******************************************************************************
    Private Sub GWB_Navigating(sender As Object, e As EventArgs) Handles GWB_LIST.Navigating, GWB_JOB.Navigating
        Dim intI As Integer = If(sender Is GWB_LIST, 0, 1)
        blnRSC(intI) = False
        blnDC(intI) = False
        blnNE(intI) = False
    End Sub

    Private Sub GWB_ReadyStateChange(sender As Object, e As EventArgs) Handles GWB_LIST.ReadyStateChange, GWB_JOB.ReadyStateChange
        blnRSC(If(sender Is GWB_LIST, 0, 1)) = True
    End Sub

    Private Sub GWB_DocumentCompleted(sender As Object, e As EventArgs) Handles GWB_LIST.DocumentCompleted, GWB_JOB.DocumentCompleted
        blnDC(If(sender Is GWB_LIST, 0, 1)) = True
    End Sub

    Private Sub GWB_Navigated(sender As Object, e As EventArgs) Handles GWB_LIST.Navigated, GWB_JOB.Navigated
        blnNE(If(sender Is GWB_LIST, 0, 1)) = True
    End Sub

End Class
