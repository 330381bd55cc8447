Imports Gecko
Imports Gecko.DOM

Module SUB_TAG

    '*******************************************************************************
    '　機能: 指定した名前の要素をクリック Gecko用
    '　引数: GWB,name 
    '　戻値: なし
    '*******************************************************************************
    Public Sub SUB_SUBMIT(objO As GeckoWebBrowser, strS As String)
        ' Any runtime error in the lookup, cast or click jumps to Err, which passes this module
        ' and procedure name with the error number and description to SUB_ERROR_CHK.
        On Error GoTo Err

        ' An empty name returns before the document is touched.
        If strS = "" Then Exit Sub

        ' Only the first element with that name is clicked, and it must be an input element for
        ' the DirectCast to succeed.
        Dim input As GeckoInputElement = DirectCast(objO.Document.GetElementsByName(strS)(0), GeckoInputElement)
        input.Click()
        Exit Sub
Err:
        Call SUB_ERROR_CHK("MD_SUB_TAG", "SUB_SUBMIT", Err.Number, Err.Description, Nothing)
    End Sub

    '*******************************************************************************
    '　機能: ソート順変更
    '　引数: GWB,intI
    '　戻値: なし
    '*******************************************************************************
    Public Sub SUB_SORT_CHANGE(objO As GeckoWebBrowser, intI As Integer)
        On Error GoTo Err

        Dim strW As String = ""
        ' Maps the index to the value written to the sort field: 0 gives "1" and 1 gives "2". Any
        ' other index leaves strW unchanged before it is written.
        Select Case intI
            Case 0
                strW = "1"
            Case 1
                strW = "2"
        End Select

        'fwListNaviSortの値を設定
        If objO.Document.GetElementsByName("fwListNaviSort") Is Nothing Then Exit Sub
        Dim input As GeckoInputElement = DirectCast(objO.Document.GetElementsByName("fwListNaviSort")(0), GeckoInputElement)
        ' Both fields must be set before the submit below, because submitting posts the form's
        ' current field values.
        input.Value = strW

        'actionに新しい値を設定する
        If objO.Document.GetElementsByName("action") Is Nothing Then Exit Sub
        input = DirectCast(objO.Document.GetElementsByName("action")(0), GeckoInputElement)
        input.Value = "listCmbChange"

        'フォームをサブミットする
        Dim form As GeckoFormElement = DirectCast(objO.Document.Forms(0), GeckoFormElement)
        form.submit()

        Exit Sub
Err:
        Call SUB_ERROR_CHK("MD_SUB_TAG", "SUB_SORT_CHANGE", Err.Number, Err.Description, Nothing)
    End Sub

    '*******************************************************************************
    '　機能: 表示件数変更
    '　引数: GWB,intI
    '　戻値: なし
    '*******************************************************************************
    Public Sub SUB_DISP_NUM_CHANGE(objO As GeckoWebBrowser, intI As Integer)
        On Error GoTo Err

        Dim strW As String = ""
        ' Maps the index to a count: 0 gives "10", 1 gives "30" and 2 gives "50". Other indexes
        ' leave strW unchanged.
        Select Case intI
            Case 0
                strW = "10"
            Case 1
                strW = "30"
            Case 2
                strW = "50"
        End Select

        'fwListNaviDispの値を設定
        If objO.Document.GetElementsByName("fwListNaviDisp") Is Nothing Then Exit Sub
        Dim input As GeckoInputElement = DirectCast(objO.Document.GetElementsByName("fwListNaviDisp")(0), GeckoInputElement)
        input.Value = strW

        'actionに新しい値を設定する
        If objO.Document.GetElementsByName("action") Is Nothing Then Exit Sub
        input = DirectCast(objO.Document.GetElementsByName("action")(0), GeckoInputElement)
        input.Value = "listCmbChange"

        'フォームをサブミットする
        Dim form As GeckoFormElement = DirectCast(objO.Document.Forms(0), GeckoFormElement)
        form.submit()

        Exit Sub
Err:
        Call SUB_ERROR_CHK("MD_SUB_TAG", "SUB_DISP_NUM_CHANGE", Err.Number, Err.Description, Nothing)
    End Sub

    '*******************************************************************************
    '　機能: GWB状態チェック
    '　引数: GWB,intI
    '　戻値: なし
    '*******************************************************************************
    Public Sub SUB_GWB_CHK(objO As GeckoWebBrowser, intI As Integer)
        On Error GoTo Err

        ' Blocks the caller until the browser is idle and all three flag arrays are True at slot
        ' intI. Each check adds a distinct bit (1, 2, 4, 8), so the sum reaches 15 only when all
        ' four hold.
        Do
            ' Pumps the message queue on each pass so browser activity and other handlers can keep
            ' running while this loop waits.
            System.Windows.Forms.Application.DoEvents()
            Dim GWBchk = 0
            If objO.IsBusy = False And objO.IsAjaxBusy = False Then
                GWBchk += 1
            End If
            If blnRSC(intI) = True Then
                GWBchk += 2
            End If
            If blnDC(intI) = True Then
                GWBchk += 4
            End If
            If blnNE(intI) = True Then
                GWBchk += 8
            End If
            If GWBchk = 15 Then Exit Do
        Loop

        Exit Sub
Err:
        Call SUB_ERROR_CHK("MD_SUB_TAG", "SUB_GWB_CHK", Err.Number, Err.Description, Nothing)
    End Sub

    Public Sub SUB_HIDE_HSCROLL_BAR(objO As GeckoWebBrowser)
        On Error GoTo Err
        ' Replaces the body's whole inline style. Overflow hidden suppresses scrolling on both
        ' axes.
        objO.Document.Body.Style.CssText = "overflow:hidden ! important;"

        Exit Sub
Err:
        Call SUB_ERROR_CHK("MD_SUB_TAG", "SUB_HIDE_HSCROLL_BAR", Err.Number, Err.Description, Nothing)
    End Sub

End Module
