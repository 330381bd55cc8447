''' <summary>
''' Drives two browsers: GWB_LIST shows the job search list and GWB_JOB shows one posting at a time.
''' On load the form opens the list URL from the settings. The patrol button applies the chosen
''' display count and sort and works out the page total. It then goes through the list page by page,
''' opening every 詳細を表示 link in GWB_JOB, saving it with SUB_JOB_GENERAL_WRITE, and submitting the
''' list's next-page button. Each navigation is followed by SUB_GWB_CHK with the browser's index (0
''' for the list, 1 for the posting); the handlers below use the same indexes for the shared load
''' flags. An error in either procedure is logged through SUB_ERROR_CHK and ends that procedure.
''' </summary>
Public Class FRM_MAIN

    '*******************************************************************************
    '　機能: 起動時に求人情報検索・一覧の画面を開く
    '　引数: なし
    '　戻値: なし
    '*******************************************************************************
    Private Sub FRM_MAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo Err

        CMB_DISP_NUM.SelectedIndex = 0
        CMB_SORT.SelectedIndex = 0
        SUB_GWB_CHK(FNC_URL_INPUT(GWB_LIST, My.Settings.strListUrl), 0)
        SUB_HIDE_HSCROLL_BAR(GWB_LIST)

        Exit Sub
Err:
        Call SUB_ERROR_CHK("FRM_MAIN", "FRM_MAIN_Load", Err.Number, Err.Description, Nothing)
    End Sub

    '*******************************************************************************
    '　機能: 巡回　表示件数と並び順を変え、一覧の全ページの求人を開いて保存する
    '　引数: なし
    '　戻値: なし
    '*******************************************************************************
    Private Sub BTN_PATROL_Click(sender As Object, e As EventArgs) Handles BTN_PATROL.Click
        On Error GoTo Err

        Dim intPageTotal As Integer
        Dim strHtml As String
        SUB_DISP_NUM_CHANGE(GWB_LIST, CMB_DISP_NUM.SelectedIndex)
        SUB_GWB_CHK(GWB_LIST, 0)
        SUB_SORT_CHANGE(GWB_LIST, CMB_SORT.SelectedIndex)
        SUB_GWB_CHK(GWB_LIST, 0)
        ' FNC_PAGE_TOTAL rounds up, as the tests check: 45 postings at 20 a page give 3 pages, and
        ' 40 give 2.
        intPageTotal = FNC_PAGE_TOTAL(FNC_GET_PAGE_TOTAL_KENSU(GWB_LIST), Val(CMB_DISP_NUM.Text))

        Do
            '一覧の画面でなくなったら終了
            strHtml = FNC_GET_HTML(GWB_LIST)
            If FNC_PAGE_CHK(strHtml) Then Exit Do
            'ページの求人を順に開いて保存
            For Each objM As Match In Regex.Matches(strHtml, "<a href=""([^""]+)"">詳細を表示</a>")
                LBL_STATUS.Text = FNC_GET_NOW_PAGE(GWB_LIST) & "/" & intPageTotal & "ページ　" & objM.Groups(1).Value
                SUB_GWB_CHK(FNC_URL_INPUT(GWB_JOB, objM.Groups(1).Value), 1)
                SUB_JOB_GENERAL_WRITE(GWB_JOB)
            Next
            ' intPageTotal is worked out once before the loop, so the last page is judged by that
            ' count and not by the list as it is now.
            If FNC_GET_NOW_PAGE(GWB_LIST) >= intPageTotal Then Exit Do
            SUB_SUBMIT(GWB_LIST, "fwListNaviBtnNext")
            SUB_GWB_CHK(GWB_LIST, 0)
        Loop
        LBL_STATUS.Text = "巡回終了"

        Exit Sub
Err:
        Call SUB_ERROR_CHK("FRM_MAIN", "BTN_PATROL_Click", Err.Number, Err.Description, Nothing)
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
