''' <summary>
''' Shared helpers for reading pages in a Gecko browser, counting pages, binding OleDb parameters
''' and formatting text. Every function sends runtime errors to SUB_ERROR_CHK under the name
''' MD_FNC_SHARE. Once that call returns, the function ends with its type's default value, so
''' callers get False, 0 or Nothing instead of an exception.
''' </summary>
Module FNC_SHARE
    Function FNC_PAGE_CHK(strS As String) As Boolean
        On Error GoTo catchL0
        '画面変更チェック
        If strS Like "*<title>ハローワークインターネットサービス - 求人情報検索・一覧</title>*" Then
            Return False
        Else
            Return True
        End If

catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_PAGE_CHK", Err.Number, Err.Description, Nothing)
    End Function
    Function FNC_GWB_CHK(objO As Gecko.GeckoWebBrowser, intI As Integer) As Boolean
        On Error GoTo catchL0
        Dim intS As Integer
        Application.DoEvents()
        intS = 0
        ' Each condition sets its own bit, so intS reaches 15 only when the browser is idle and
        ' all three flags at intI are True; idle with blnNE False gives 7 and returns True.
        If objO.IsBusy = False And objO.IsAjaxBusy = False Then intS = intS + 1
        If MD_PUBLIC.blnRSC(intI) = True Then intS = intS + 2
        If MD_PUBLIC.blnDC(intI) = True Then intS = intS + 4
        If MD_PUBLIC.blnNE(intI) = True Then intS = intS + 8
        If intS = 15 Then Return False
        Return True

catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_GWB_CHK", Err.Number, Err.Description, Nothing)
    End Function
    Function FNC_URL_INPUT(objO As Gecko.GeckoWebBrowser, strS As String) As Gecko.GeckoWebBrowser
        On Error GoTo catchL0
        objO.Navigate(strS)
        Return objO
catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_URL_INPUT", Err.Number, Err.Description, Nothing)
    End Function
    Function FNC_PAGE_TOTAL(intN1 As Integer, intN2 As Integer) As Integer
        On Error GoTo catchL0
        Dim intS As Integer

        ' Rounds up: a nonzero remainder adds a page, e.g. 45 items at 20 per page leaves 5,
        ' giving 3 pages, while 40 gives exactly 2; intN2 of zero ends in the handler.
        If (intN1 - Int(intN1 / intN2) * intN2) > 0 Then
            intS = Int(intN1 / intN2) + 1
        Else
            intS = Int(intN1 / intN2)
        End If
        Return intS

catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_PAGE_TOTAL", Err.Number, Err.Description, Nothing)
    End Function
    Function FNC_NS(strS1 As String, objC As System.Data.OleDb.OleDbCommand) As String
        On Error GoTo catchL0

        ' Empty input gives the bare word Null; otherwise the value goes to objC as a parameter and
        ' its place in the SQL is the mark ?.
        If strS1 = "" Then Return "Null"
        ' OleDb binds ? marks by position, not name, so FNC_NS must be called in the order its
        ' results appear in the SQL text.
        objC.Parameters.AddWithValue("?", strS1)
        Return "?"

catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_NS", Err.Number, Err.Description, Nothing)
    End Function
    Function FNC_日付時間() As String
        On Error GoTo catchL0
        Return Now()
        '戻り値　2008/05/26　14:32:47
catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_日付時間", Err.Number, Err.Description, Nothing)
    End Function
    Function FNC_西暦(strS As String) As String
        On Error GoTo catchL0
        ' Parsing and the long date format both follow the current culture; text that fails to
        ' parse goes to the handler.
        FNC_西暦 = Date.Parse(strS).ToLongDateString()
        Exit Function
catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_西暦", Err.Number, Err.Description, Nothing)
    End Function

    Function FNC_DEL_LAST_CRLF(strS As String)
        On Error GoTo catchL0

        Dim intN1 As Integer

        intN1 = Len(strS)
        If intN1 = 0 Then
            Return ""
        Else
            ' Drops the last two characters without checking they are CR and LF; a one-character
            ' input makes Left fail into the handler.
            Return Left(strS, intN1 - 2)
        End If

catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_DEL_LAST_CRLF", Err.Number, Err.Description, Nothing)
    End Function

    Function FNC_StrToByte(strS As String)
        On Error GoTo catchL0

        Dim strStr As String = ""
        Dim i As Integer
        Dim conv() As Byte = System.Text.Encoding.UTF8.GetBytes(strS)

        For i = 0 To conv.Length - 1
            ' Each UTF-8 byte becomes % plus its two hex digits, so one multibyte character yields
            ' several.
            strStr &= "%" & Right("0" & Hex(conv(i)), 2)
        Next

        Return strStr
catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_StrToByte", Err.Number, Err.Description, Nothing)
    End Function

    Function FNC_SaveFileDialog() As String
        On Error GoTo catchL0

        Dim sfd As New System.Windows.Forms.SaveFileDialog()
        sfd.Filter = "CSV(*.csv)|*.csv"
        sfd.FilterIndex = 1
        'デフォルトでTrueなので指定する必要はない
        sfd.OverwritePrompt = True
        'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
        sfd.RestoreDirectory = True
        If sfd.ShowDialog() = DialogResult.OK Then
            Return sfd.FileName
        Else
            Return Nothing
        End If
catchL0:
        SUB_ERROR_CHK("MD_FNC_SHARE", "FNC_SaveFileDialog", Err.Number, Err.Description, Nothing)
    End Function
End Module
