''' <summary>
''' Reads text and form values from the document currently loaded in a Gecko.GeckoWebBrowser and
''' turns groups of fields into labelled multi-line strings, one public function per group, plus
''' helpers that read input values and names and build a query-string link. Each section function
''' reads its fields through FNC_GetElementById_TextContent, which turns a missing element into "",
''' and appends each non-empty value (often after a fixed Japanese label line) followed by vbCrLf.
''' Most of them then pass the built text to FNC_DEL_LAST_CRLF. FNC_GET_PDF_URL combines
''' FNC_GetElementById_Value, FNC_GetElementById_Name and the kyujinhyoBtn readers to append
''' name=value pairs in a fixed order. No state is kept between calls: every function rereads
''' objO.Document, so the page must already be loaded, and errors jump to a per-function ERR_TRAP
''' that hands the function name and Err details to SUB_ERROR_CHK.
''' </summary>
Module FNC_TAG_ID

    '===============================================================================
    '   機能      :ID要素名からエレメント内容を返信する
    '   返り値    :String   : エレメントの内容
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GetElementById_TextContent(ByVal objO As Gecko.GeckoWebBrowser, ByVal strS As String) As String
        ' Every section function below relies on this lookup, so a missing id and an element with
        ' empty text look the same to them. If an error is raised, for example when Document
        ' cannot be read, control jumps to ERR_TRAP. If SUB_ERROR_CHK returns, the function ends
        ' without a Return and yields Nothing. Callers' <> "" tests treat that Nothing as empty,
        ' because VB compares a Nothing string equal to "".
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementById(strS) Is Nothing Then
            ' Returning "" here rather than Nothing lets callers concatenate the result without a
            ' null check.
            Return ""
        End If
        ' The element is looked up a second time instead of being held in a variable. TextContent
        ' gathers the text of all descendant nodes, so nested markup comes back flattened with its
        ' line breaks and tabs intact.
        Return objO.Document.GetElementById(strS).TextContent
' This label is reached only through On Error; both Return statements above leave the function
' before it.
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GetElementById_TextContent", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 所在地の内容を返す
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_所在地(ByVal objO As Gecko.GeckoWebBrowser) As String
        ' Builds at most two lines with no label lines: the ID_szciYbn text, then the ID_szci
        ' text, each kept only when non-empty. For example, "A" and "B" produce "A" & vbCrLf & "B"
        ' & vbCrLf before the final call. If both are empty, "" is passed on.
        On Error GoTo ERR_TRAP
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_szciYbn")
        ' A Nothing from a failed lookup also fails this test, because VB string comparison treats
        ' Nothing as "".
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_szci")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_所在地 = FNC_DEL_LAST_CRLF(strTmp)
        ' Without Exit Function, normal flow would fall through into ERR_TRAP and call
        ' SUB_ERROR_CHK even though no error occurred.
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_所在地", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : ホームページの内容を返す
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_ホームページ(ByVal objO As Gecko.GeckoWebBrowser) As String
        ' Unlike the other section functions, this one has no label line and no FNC_DEL_LAST_CRLF
        ' call. It returns the single ID_hp text with two kinds of control characters removed.
        On Error GoTo ERR_TRAP

        ' Prefixing "" forces a String, so a Nothing from the lookup reaches Replace as "". Only
        ' vbLf and vbTab are removed and any vbCr stays. Example: "ab" & vbLf & vbTab & "c"
        ' becomes "abc".
        Return Replace(Replace("" & _
                        FNC_GetElementById_TextContent(objO, "ID_hp"), vbLf, ""), vbTab, "")
' On the error path the function ends after SUB_ERROR_CHK with no Return, so the caller receives
' Nothing.
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_ホームページ", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 雇用形態
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_雇用形態(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The order is fixed: the bare ID_koyoKeitai value comes first, then up to three
        ' label/value pairs. Example with only the first and third ids filled: "X", vbCrLf,
        ' "正社員登用の有無", vbCrLf, "Y", vbCrLf.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKeitai")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If
        ' From here on, each found value is preceded by its own label line, so a reader can tell
        ' which field each line came from. An empty field adds neither its label nor its value.
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKeitaiSsinIgaiNoMeisho")
        If strValue <> "" Then
            strTmp += "正社員以外の名称" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKeitaiSsinNoUmu")
        If strValue <> "" Then
            strTmp += "正社員登用の有無" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKeitaiSsinJisseki")
        If strValue <> "" Then
            strTmp += "正社員登用の実績（過去３年間）" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_雇用形態 = FNC_DEL_LAST_CRLF(strTmp)
        ' Exit Function stops the successful path before the error handler, the same as in every
        ' other section function.
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_雇用形態", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 派遣・請負等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_派遣_請負等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Both fields are optional label/value pairs, so the result may be "", one pair or two
        ' pairs, always in the order ID_hakenUkeoiToShgKeitai then ID_hakenUkeoiToRdsha.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_hakenUkeoiToShgKeitai")
        If strValue <> "" Then
            strTmp += "就業形態" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_hakenUkeoiToRdsha")
        If strValue <> "" Then
            strTmp += "労働者派遣事業の許可番号" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_派遣_請負等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_派遣_請負等", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 雇用期間
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_雇用期間(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The first three ids are appended bare, one line each, and the two contract-renewal
        ' fields get label lines. A page that fills only ID_koyoKikan and
        ' ID_koyoKikanKeiyakuKsnNoKnsi therefore yields three lines before trimming: the value,
        ' "契約更新の可能性", then the second value.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKikan")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKikanSu")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKikanYMD")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        ' The label is written only when its value is non-empty, so a label never appears without
        ' a value line after it.
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKikanKeiyakuKsnNoKnsi")
        If strValue <> "" Then
            strTmp += "契約更新の可能性" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_koyoKikanKeiyakuKsnNoJkn")
        If strValue <> "" Then
            strTmp += "契約更新の条件" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_雇用期間 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_雇用期間", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 就業場所
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_就業場所(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The "就業場所" label line goes in only when ID_shgBs has text. The postal code and address
        ' that follow are appended bare, so if ID_shgBs is empty they appear with no label above
        ' them.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBs")
        If strValue <> "" Then
            strTmp += "就業場所" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsYubinNo")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsJusho")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsTkjk")
        If strValue <> "" Then
            strTmp += "就業場所に関する特記事項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        ' Station, transport, travel time, remote work and smoking fields each add a label/value
        ' pair in this fixed order. Reordering these blocks reorders the output text that callers
        ' receive.
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsMyorEki")
        If strValue <> "" Then
            strTmp += "最寄り駅" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsKotsuShudan")
        If strValue <> "" Then
            strTmp += "最寄り駅から就業場所までの交通手段" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsShyoJn")
        If strValue <> "" Then
            strTmp += "所要時間" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsZaiKinmu")
        If strValue <> "" Then
            strTmp += "在宅勤務" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsKitsuTsak")
        If strValue <> "" Then
            strTmp += "屋内の受動喫煙対策" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgBsKitsuTsakTkjk")
        If strValue <> "" Then
            strTmp += "屋内の受動喫煙対策に関する特記事項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_就業場所 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_就業場所", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : マイカー通勤
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_マイカー通勤(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Two optional label/value pairs: the commuting value, then the parking value. Example
        ' with both filled: "マイカー通勤", vbCrLf, v1, vbCrLf, "駐車場の有無", vbCrLf, v2, vbCrLf.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_mycarTskn")
        If strValue <> "" Then
            strTmp += "マイカー通勤" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_mycarTsknChushaUmu")
        If strValue <> "" Then
            strTmp += "駐車場の有無" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_マイカー通勤 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_マイカー通勤", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 転勤の可能性
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_転勤の可能性(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Same two-pair pattern: the possibility of transfer, then its range. Each label appears
        ' only alongside its own non-empty value.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_tenkinNoKnsi")
        If strValue <> "" Then
            strTmp += "転勤の可能性の有無" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_tenkinNoKnsiTenkinHanni")
        If strValue <> "" Then
            strTmp += "転勤範囲" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_転勤の可能性 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_転勤の可能性", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 年齢
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_年齢(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to four label/value pairs in the order limit, range, applicable reason, reason. A
        ' page that fills only ID_nenreiSegnNoRy yields just "年齢制限の理由" and that value.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_nenreiSegn")
        If strValue <> "" Then
            strTmp += "年齢制限" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_nenreiSegnHanni")
        If strValue <> "" Then
            strTmp += "年齢制限範囲" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_nenreiSegnGaitoJiyu")
        If strValue <> "" Then
            strTmp += "年齢制限該当事由" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_nenreiSegnNoRy")
        If strValue <> "" Then
            strTmp += "年齢制限の理由" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_年齢 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_年齢", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 学歴
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_学歴(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' All three education fields are appended bare, one line each, with no labels. Their
        ' meaning in the result therefore depends only on their order.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_grki")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_grkiIjo")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_grkiSnkNi")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_学歴 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_学歴", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 必要な経験等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_必要な経験等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The experience value gets a label line. The ID_hynaKikntShsi text is then appended
        ' directly beneath it with no label of its own, so it reads as a continuation of the same
        ' entry.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_hynaKiknt")
        If strValue <> "" Then
            strTmp += "必要な経験・知識・技能等" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_hynaKikntShsi")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_必要な経験等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_必要な経験等", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 必要な免許・資格
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_必要な免許_資格(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The text of ID_hynaMenkyoSkku is appended bare first. The licence-name section is
        ' handled differently from every other field in this module, by walking two same-named
        ' element groups.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_hynaMenkyoSkku")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_MenkyoSkkuMeisho")
        ' ID_MenkyoSkkuMeisho's own text only decides whether this block runs; it is never
        ' appended. The listed names and their paired values come from the GetElementsByName calls
        ' instead.
        If strValue <> "" Then
            strTmp += "免許・資格名" & vbCrLf
            ' Both collections are late-bound Object values, so length, the indexer and
            ' TextContent are resolved at run time.
            Dim namedItems As Object = objO.Document.GetElementsByName("MenkyoSkkuMeisho")
            Dim namedItemsS As Object = objO.Document.GetElementsByName("MenkyoSkkuSel")
            ' The two groups are walked in step by the same index, which assumes namedItemsS has
            ' at least as many entries as namedItems. If it has fewer, indexing raises an error
            ' and the function goes to ERR_TRAP, losing the whole result. If namedItems is empty,
            ' the loop body never runs and only the label line remains.
            For intI As Integer = 0 To namedItems.length - 1
                ' Each pair is preceded by an empty line. With two licences the block reads:
                ' label, blank, name1, sel1, blank, name2, sel2, each line ending in vbCrLf.
                strTmp += vbCrLf
                strTmp &= namedItems(intI).TextContent & vbCrLf
                strTmp &= namedItemsS(intI).TextContent & vbCrLf
            Next intI
        End If

        ' The remaining three licence-related fields are appended bare after the listed pairs, in
        ' this order.
        strValue = FNC_GetElementById_TextContent(objO, "ID_sNtaMenkyoSkku")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_MenkyoSkkuNyuryoku")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_FutsuMenkyo")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_必要な免許_資格 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_必要な免許_資格", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 試用期間
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_試用期間(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The trial-period value is appended bare. Length, working conditions and their details
        ' follow as label/value pairs, each only if present.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_trialKikan")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_trialKikanKikan")
        If strValue <> "" Then
            strTmp += "期間" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_trialKikanChuuNoRodoJkn")
        If strValue <> "" Then
            strTmp += "試用期間中の労働条件" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_trialKikanChuuNoRodoJknNoNy")
        If strValue <> "" Then
            strTmp += "試用期間中の労働条件の内容" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_試用期間 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_試用期間", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 基本給＿ａ
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_基本給_ａ(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' There is a single field. A non-empty value gives exactly two lines, label then value,
        ' and an empty value gives "".
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_khky")
        If strValue <> "" Then
            strTmp += "基本給（月額平均）又は時間額" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_基本給_ａ = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_基本給_ａ", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 固定残業代_ｃ
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_固定残業代_ｃ(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The category and the amount are appended bare. Only the special-notes field gets a label
        ' line.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_koteiZngyKbn")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_koteiZngy")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_koteiZngyTkjk")
        If strValue <> "" Then
            strTmp += "固定残業代に関する特記事項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_固定残業代_ｃ = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_固定残業代_ｃ", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 賃金形態等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_賃金形態等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The wage-type category and wage type are appended bare. The "その他の内容" label introduces
        ' only the other-details field.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnKeitaiToKbn")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnKeitaiTo")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnKeitaiToSntaNy")
        If strValue <> "" Then
            strTmp += "その他の内容" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_賃金形態等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_賃金形態等", Err.Number, Err.Description, Nothing)
    End Function


    '===============================================================================
    '   機能      : 通勤手当
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_通勤手当(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' All three commuting-allowance fields are appended bare, in the order flag, monthly,
        ' amount, with no label lines.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_tsknTat")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tsknTatTsuki")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tsknTatKingaku")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_通勤手当 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_通勤手当", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 賃金締切日
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_賃金締切日(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The closing-day value is appended bare. The monthly day and other closing day each get a
        ' label line, so "毎月" appears only when ID_chgnSkbiMitk has text.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSkbi")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSkbiMitk")
        If strValue <> "" Then
            strTmp += "毎月" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSkbiSntaNoSkbi")
        If strValue <> "" Then
            strTmp += "その他の締切日" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_賃金締切日 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_賃金締切日", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 賃金支払日
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_賃金支払日(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The payment-day value is appended bare, followed by optional labelled pay month, pay day
        ' and other-pay-day entries, in that order.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSrbi")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSrbiTsuki")
        If strValue <> "" Then
            strTmp += "支払月" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSrbiHi")
        If strValue <> "" Then
            strTmp += "支払日" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_chgnSrbiSnta")
        If strValue <> "" Then
            strTmp += "その他の支払日" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_賃金支払日 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_賃金支払日", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : 昇給
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_昇給(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to three label/value pairs: the raise system, last year's raise result, and the raise
        ' amount or rate.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shokyuSd")
        If strValue <> "" Then
            strTmp += "昇給制度" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shokyuMaeNendoJisseki")
        If strValue <> "" Then
            strTmp += "昇給（前年度実績）" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_sokkgSkrt")
        If strValue <> "" Then
            strTmp += "昇給金額/ 昇給率" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_昇給 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_昇給", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 賞与
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_賞与(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to four label/value pairs covering whether the bonus system exists, last year's
        ' bonus, how many times it was paid, and the amount.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shoyoSdNoUmu")
        If strValue <> "" Then
            strTmp += "賞与制度の有無" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shoyoMaeNendoUmu")
        If strValue <> "" Then
            strTmp += "賞与（前年度実績）の有無" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shoyoMaeNendKaisu")
        If strValue <> "" Then
            strTmp += "賞与（前年度実績）の回数" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shoyoKingaku")
        If strValue <> "" Then
            strTmp += "賞与金額" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_賞与 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_賞与", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_就業時間
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_就業時間(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The general working-hours value is appended bare. The variable-hours unit, three
        ' numbered time slots, the "又は" alternative and the special notes follow as labelled
        ' pairs. The slot labels are numbered 1 to 3 to match ID_shgJn1 to ID_shgJn3.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgJn")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_henkeiRdTani")
        If strValue <> "" Then
            strTmp += "変形労働時間制の単位" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgJn1")
        If strValue <> "" Then
            strTmp += "就業時間１" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgJn2")
        If strValue <> "" Then
            strTmp += "就業時間２" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgJn3")
        If strValue <> "" Then
            strTmp += "就業時間３" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgJnOr")
        If strValue <> "" Then
            strTmp += "又は" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        strValue = FNC_GetElementById_TextContent(objO, "ID_shgJiknTkjk")
        If strValue <> "" Then
            strTmp += "就業時間に関する特記事項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_就業時間 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_就業時間", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_時間外労働時間
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_時間外労働時間(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The overtime value is appended bare. The monthly average, the special clause and the
        ' special circumstances each get a label line.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_jkgiRodoJn")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_thkinJkgiRodoJn")
        If strValue <> "" Then
            strTmp += "月平均時間外労働時間" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_sanrokuKyotei")
        If strValue <> "" Then
            strTmp += "３６協定における特別条項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tkbsNaJijo")
        If strValue <> "" Then
            strTmp += "特別な事情・期間等" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_時間外労働時間 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_時間外労働時間", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_週所定労働日数
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_週所定労働日数(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The weekly working-days value is appended bare. A non-empty ID_shuRdNisuSodanKa adds the
        ' "相談可" label and its value beneath.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shuRdNisu")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shuRdNisuSodanKa")
        If strValue <> "" Then
            strTmp += "相談可" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_週所定労働日数 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_週所定労働日数", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_休日等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_休日等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' All four holiday fields are labelled, including the first. This differs from sections
        ' whose leading field is bare.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_kyjs")
        If strValue <> "" Then
            strTmp += "休日" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shukFtskSei")
        If strValue <> "" Then
            strTmp += "週休二日制" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_kyjsSnta")
        If strValue <> "" Then
            strTmp += "その他" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_nenjiYukyu")
        If strValue <> "" Then
            strTmp += "６ヶ月経過後の年次有給休暇日数" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_休日等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_休日等", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_退職金制度
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_退職金制度(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The retirement-allowance value is appended bare, then an optional "勤続年数" label/value
        ' pair.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_tskinSd")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tskinSdKinzokuNensu")
        If strValue <> "" Then
            strTmp += "勤続年数" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_退職金制度 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_退職金制度", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_定年制
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_定年制(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The retirement-age system value is appended bare, then an optional "定年年齢" pair.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_tnsei")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tnseiTeinenNenrei")
        If strValue <> "" Then
            strTmp += "定年年齢" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_定年制 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_定年制", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_再雇用制度
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_再雇用制度(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The re-employment value is appended bare, then an optional "上限年齢" pair. FNC_勤務延長 uses
        ' the same label text for its own field.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_saiKoyoSd")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_saiKoyoSdJgnNenrei")
        If strValue <> "" Then
            strTmp += "上限年齢" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_再雇用制度 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_再雇用制度", Err.Number, Err.Description, Nothing)
    End Function


    '===============================================================================
    '   機能      : FNC_勤務延長
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_勤務延長(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Same shape as FNC_再雇用制度: a bare value, then an optional "上限年齢" pair read from
        ' ID_kmecJgnNenrei.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_kmec")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_kmecJgnNenrei")
        If strValue <> "" Then
            strTmp += "上限年齢" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_勤務延長 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_勤務延長", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_入居可能住宅
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_入居可能住宅(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The housing value is appended bare, then an optional labelled note about the housing.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_nkj")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_nkjTkjk")
        If strValue <> "" Then
            strTmp += "住宅に関する特記事項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_入居可能住宅 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_入居可能住宅", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_利用可能託児施設
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_利用可能託児施設(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The childcare-facility value is appended bare, then an optional labelled note about it.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_riyoKanoTkjShst")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tkjShstTkjk")
        If strValue <> "" Then
            strTmp += "託児施設に関する特記事項" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_利用可能託児施設 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_利用可能託児施設", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_従業員数
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_従業員数(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' All four headcount fields are labelled. The "就業場所" label here names a headcount line,
        ' not the workplace section built by FNC_就業場所.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_jgisKigyoZentai")
        If strValue <> "" Then
            strTmp += "企業全体" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_jgisShgBs")
        If strValue <> "" Then
            strTmp += "就業場所" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_jgisUchiJosei")
        If strValue <> "" Then
            strTmp += "うち女性" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_jgisUchiPart")
        If strValue <> "" Then
            strTmp += "うちパート" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_従業員数 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_従業員数", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_役職_代表者名
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_役職_代表者名(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to two label/value pairs: the title, then the representative's name.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_yshk")
        If strValue <> "" Then
            strTmp += "役職" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_dhshaMei")
        If strValue <> "" Then
            strTmp += "代表者名" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_役職_代表者名 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_役職_代表者名", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_就業規則
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_就業規則(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to two label/value pairs: the rules that apply to full-time staff, then those that
        ' apply to part-time staff.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_fltmShgKisoku")
        If strValue <> "" Then
            strTmp += "フルタイムに適用される就業規則" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_partShgKisoku")
        If strValue <> "" Then
            strTmp += "パートタイムに適用される就業規則" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_就業規則 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_就業規則", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_採用人数
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_採用人数(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The hiring count is appended bare. The reason and any other reason follow as labelled
        ' pairs.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_saiyoNinsu")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_boshuRy")
        If strValue <> "" Then
            strTmp += "募集理由" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_sntaNoBoshuRy")
        If strValue <> "" Then
            strTmp += "その他の募集理由" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_採用人数 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_採用人数", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_選考結果通知
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_選考結果通知(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to three labelled pairs: when results are notified, the document-screening result and
        ' the interview result.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_selectKekkaTsuch")
        If strValue <> "" Then
            strTmp += "選考結果通知のタイミング" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shoruiSelectKekka")
        If strValue <> "" Then
            strTmp += "書類選考結果通知" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_mensetsuSelectKekka")
        If strValue <> "" Then
            strTmp += "面接選考結果通知" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_選考結果通知 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_選考結果通知", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_選考日時等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_選考日時等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The screening date value is appended bare, followed by an optional labelled "other
        ' dates" entry.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_selectNichijiTo")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_sntaNoSelectNichijiTo")
        If strValue <> "" Then
            strTmp += "その他の選考日時等" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_選考日時等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_選考日時等", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 選考場所
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_選考場所(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The postal code and address of the screening place are appended bare, one after the
        ' other. Station, transport and travel time each get label lines, using the same label
        ' texts as the workplace section.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_selectBsYubinNo")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_selectBsJusho")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_selectBsMyorEki")
        If strValue <> "" Then
            strTmp += "最寄り駅" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_selectBsMyorEkiKotsuShudan")
        If strValue <> "" Then
            strTmp += "最寄り駅から選考場所までの交通手段" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_selectBsShyoJn")
        If strValue <> "" Then
            strTmp += "所要時間" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_選考場所 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_選考場所", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_応募書類等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_応募書類等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Every field except the last is labelled. The ID_yusoNoSofuBsJusho address is appended
        ' bare directly after the labelled postal code, so the two read as one entry.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_oboShoruitou")
        If strValue <> "" Then
            strTmp += "応募書類等" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_sntaNoOboShorui")
        If strValue <> "" Then
            strTmp += "その他の応募書類" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_oboShoruiNoSofuHoho")
        If strValue <> "" Then
            strTmp += "応募書類の送付方法" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_sntaNoSofuHoho")
        If strValue <> "" Then
            strTmp += "その他の送付方法" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_yusoNoSofuBsYubinNo")
        If strValue <> "" Then
            strTmp += "郵送の送付場所" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_yusoNoSofuBsJusho")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_応募書類等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_応募書類等", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_担当者
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_担当者(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to seven label/value pairs for the contact person: section and title, kana name,
        ' name, phone, extension, fax and e-mail, in that fixed order.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsYkm")
        If strValue <> "" Then
            strTmp += "課係名、役職名" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsTtsKana")
        If strValue <> "" Then
            strTmp += "担当者（カタカナ）" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsTts")
        If strValue <> "" Then
            strTmp += "担当者" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsTel")
        If strValue <> "" Then
            strTmp += "電話番号" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsNaisen")
        If strValue <> "" Then
            strTmp += "内線" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsFax")
        If strValue <> "" Then
            strTmp += "ＦＡＸ" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_ttsEmail")
        If strValue <> "" Then
            strTmp += "Ｅメール" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_担当者 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_担当者", Err.Number, Err.Description, Nothing)
    End Function


    '===============================================================================
    '   機能      : FNC_支店_営業所_工場等
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_支店_営業所_工場等(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The location count, then up to three numbered label/value pairs, one per branch id
        ' ID_shtn1 to ID_shtn3.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shtnKssu")
        If strValue <> "" Then
            strTmp += "箇所数" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shtn1")
        If strValue <> "" Then
            strTmp += "代表的な支店・営業所・工場等１" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shtn2")
        If strValue <> "" Then
            strTmp += "代表的な支店・営業所・工場等２" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shtn3")
        If strValue <> "" Then
            strTmp += "代表的な支店・営業所・工場等３" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        '最終行の改行コード削除
        FNC_支店_営業所_工場等 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_支店_営業所_工場等", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : FNC_年商
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_年商(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Sales figures are appended bare, with year and amount alternating. Unlike the other
        ' sections, FNC_DEL_LAST_CRLF is also applied in the middle, each time to the whole string
        ' built so far.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_nensho1Nen")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_nensho1")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_nensho2Nen")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        If strValue <> "" Then strTmp = FNC_DEL_LAST_CRLF(strTmp)

        ' The ID_nensho2 amount is appended right after whatever the mid-string call returned, so
        ' its placement depends on that result.
        strValue = FNC_GetElementById_TextContent(objO, "ID_nensho2")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_nensho3Nen")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        If strValue <> "" Then strTmp = FNC_DEL_LAST_CRLF(strTmp)

        strValue = FNC_GetElementById_TextContent(objO, "ID_nensho3")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_年商 = FNC_DEL_LAST_CRLF(strTmp)

        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_年商", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 主要取引先
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_主要取引先(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Up to three numbered label/value pairs, one per ID_stsk1 to ID_stsk3. An empty middle
        ' field simply drops its pair without renumbering the others.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_stsk1")
        If strValue <> "" Then
            strTmp += "主要取引先１" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_stsk2")
        If strValue <> "" Then
            strTmp += "主要取引先２" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_stsk3")
        If strValue <> "" Then
            strTmp += "主要取引先３" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_主要取引先 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_主要取引先", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 関連会社
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_関連会社(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Same shape as FNC_主要取引先, using ID_kksh1 to ID_kksh3 and the matching numbered labels.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_kksh1")
        If strValue <> "" Then
            strTmp += "関連会社１" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_kksh2")
        If strValue <> "" Then
            strTmp += "関連会社２" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_kksh3")
        If strValue <> "" Then
            strTmp += "関連会社３" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_関連会社 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_関連会社", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 職務給制度
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_職務給制度(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The job-based pay value is appended bare, then an optional labelled description of that
        ' system.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_shokumuKyuSd")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_shokumuKyuSdNoNy")
        If strValue <> "" Then
            strTmp += "職務給制度の内容" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_職務給制度 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_職務給制度", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 復職制度
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_復職制度(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The return-to-work value is appended bare, then an optional labelled description.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_fukushokuSd")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_fukushokuSdNoNy")
        If strValue <> "" Then
            strTmp += "復職制度の内容" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_復職制度 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_復職制度", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : 研修制度
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_研修制度(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' Both training fields are labelled: use by non-regular staff first, then the content of
        ' the training.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_knsSdNoSsinIgaiNoRiyo")
        If strValue <> "" Then
            strTmp += "研修制度の正社員以外の利用" & vbCrLf
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_knsSdNy")
        If strValue <> "" Then
            strTmp += "研修制度の内容" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_研修制度 = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_研修制度", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : FNC_	階段の手すり
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_階段の手すり(ByVal objO As Gecko.GeckoWebBrowser) As String
        On Error GoTo ERR_TRAP
        ' The stair-handrail value is appended bare, then an optional labelled pair for handrail
        ' installation.
        Dim strTmp As String = "" '戻り値
        Dim strValue As String = ""
        strValue = FNC_GetElementById_TextContent(objO, "ID_kaidanTesuri")
        If strValue <> "" Then
            strTmp += strValue & vbCrLf
        End If

        strValue = FNC_GetElementById_TextContent(objO, "ID_tesuriSechi")
        If strValue <> "" Then
            strTmp += "手すりの設置" & vbCrLf
            strTmp += strValue & vbCrLf
        End If
        '最終行の改行コード削除
        FNC_階段の手すり = FNC_DEL_LAST_CRLF(strTmp)
        Exit Function
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_階段の手すり", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : kjKbnRadioBtn で選択されている値を返す
    '   返り値    : ：String
    '   機能説明  : 
    '   備考      :
    '===============================================================================
    Public Function FNC_kjKbnRadioBtn(ByVal objO As Gecko.GeckoWebBrowser) As String

        ' Reads the radio group named kjKbnRadioBtn through late-bound Object members and returns
        ' the value of a checked button, or "" when none is checked or the group is empty.
        On Error GoTo ERR_TRAP
        Dim strTmp As String = ""
        Dim namedItems As Object = objO.Document.GetElementsByName("kjKbnRadioBtn")


        ' Every element of the group is examined, from the first.
        For intI As Integer = 0 To namedItems.length - 1
            ' No Exit For follows a match, so if several items report checked, the last one in
            ' document order wins.
            If namedItems(intI).checked Then
                strTmp = namedItems(intI).value

            End If
        Next
        ' This Return leaves before ERR_TRAP. On the error path SUB_ERROR_CHK is given "FNC_kjKbn"
        ' as the function name, and the result is Nothing.
        Return strTmp

ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_kjKbn", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : # ＦＮＣ　現在のページ数をを返す
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GET_NOW_PAGE(ByVal objO As Gecko.GeckoWebBrowser) As Integer
        ' Returns the current page number from the first element named fwListNowPage, or 0 when
        ' the collection itself is Nothing.
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementsByName("fwListNowPage") Is Nothing Then
            Return 0
        End If

        ' Only index 0 is read. An empty collection, an element that is not an input, or a Value
        ' that cannot convert to Integer each raises an error. After SUB_ERROR_CHK the function
        ' then returns the Integer default 0. The String-to-Integer conversion here is implicit.
        Return CType(objO.Document.GetElementsByName("fwListNowPage")(0), Gecko.DOM.GeckoInputElement).Value
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GET_NOW_PAGE", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : # ＦＮＣ　総件数　を返す
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GET_PAGE_TOTAL_KENSU(ByVal objO As Gecko.GeckoWebBrowser) As Integer
        ' Returns the total count from the input with id ID_kyujinkensu, or 0 when that element is
        ' absent.
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementById("ID_kyujinkensu") Is Nothing Then
            Return 0
        End If

        ' Value is a String turned into the Integer result by implicit conversion. For example
        ' "125" gives 125, while "" or non-digits raise an error and end in the handler with 0.
        Return CType(objO.Document.GetElementById("ID_kyujinkensu"), Gecko.DOM.GeckoInputElement).Value
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GET_PAGE_TOTAL_KENSU", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : #ID名のvalue要素を返す　key:"ID_kyujinhyoBtn" valueは頻繁に変わる
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GetElementById_kyujinhyoBtn_Value(ByVal objO As Gecko.GeckoWebBrowser) As String
        ' The existence check is made on ID_form_1, but the value is read from ID_kyujinhyoBtn.
        ' The button must therefore exist whenever the form does; otherwise the member access
        ' fails and the handler path returns Nothing.
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementById("ID_form_1") Is Nothing Then
            Return ""
        End If
        ' A "" result, whether from a missing form or an empty value, makes FNC_GET_PDF_URL leave
        ' out the button pair entirely.
        Return CType(objO.Document.GetElementById("ID_kyujinhyoBtn"), Gecko.DOM.GeckoButtonElement).Value
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GetElementById_kyujinhyoBtn_Value", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : #ID名のname要素を返す　key:"ID_kyujinhyoBtn" name="kyujinhyoBtn"
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GetElementById_kyujinhyoBtn_Name(ByVal objO As Gecko.GeckoWebBrowser) As String
        ' Pairs with FNC_GetElementById_kyujinhyoBtn_Value and uses the same ID_form_1 gate, so
        ' both return "" together when the form is missing.
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementById("ID_form_1") Is Nothing Then
            Return ""
        End If
        ' Name is read from the same button element. FNC_GET_PDF_URL uses it as the parameter name
        ' for the button's value.
        Return CType(objO.Document.GetElementById("ID_kyujinhyoBtn"), Gecko.DOM.GeckoButtonElement).Name
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GetElementById_kyujinhyoBtn_Name", Err.Number, Err.Description, Nothing)
    End Function

    '===============================================================================
    '   機能      : #ID名のvalue要素を返す　key:""
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GetElementById_Value(ByVal objO As Gecko.GeckoWebBrowser, ByVal strS As String) As String
        ' A generic reader for an input's value by id. A missing id gives "", and an element that
        ' is not a GeckoInputElement fails the cast and goes to ERR_TRAP.
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementById(strS) Is Nothing Then
            Return ""
        End If
        ' The element is fetched again after the Nothing check, just as in
        ' FNC_GetElementById_TextContent.
        Return CType(objO.Document.GetElementById(strS), Gecko.DOM.GeckoInputElement).Value
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GetElementById_Value", Err.Number, Err.Description, Nothing)
    End Function
    '===============================================================================
    '   機能      : #ID名のName要素を返す　key:""
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================
    Public Function FNC_GetElementById_Name(ByVal objO As Gecko.GeckoWebBrowser, ByVal strS As String) As String
        ' The counterpart of FNC_GetElementById_Value that returns the input's name attribute.
        ' FNC_GET_PDF_URL calls the two in turn for each parameter.
        On Error GoTo ERR_TRAP
        'nullチェック
        If objO.Document.GetElementById(strS) Is Nothing Then
            Return ""
        End If

        ' The same cast rule applies: a non-input element raises an error and the handler path
        ' returns Nothing.
        Return CType(objO.Document.GetElementById(strS), Gecko.DOM.GeckoInputElement).Name
ERR_TRAP:
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GetElementById_Name", Err.Number, Err.Description, Nothing)
    End Function


    '===============================================================================
    '   機能      : PDFのページに飛ぶためのリンクを作る
    '   返り値    :
    '   機能説明  :
    '   備考      :
    '===============================================================================

    Public Function FNC_GET_PDF_URL(ByVal objO As Gecko.GeckoWebBrowser)
        ' Builds a URL from the button value plus six hidden-input values. Each pair is added only
        ' when its value is non-empty, always in this order. No As clause is given, so the String
        ' built here is returned as Object.
        On Error GoTo ERR_TRAP

        Dim strWork As String = "https://www.hellowork.mhlw.go.jp/kensaku/GECA110020.do"
        Dim strTmp As String = ""

        ' Every pair below starts with "&", so the query text always begins "?&". With nothing
        ' found, the result is the base address followed by a lone "?".
        strWork += "?"
        '------------------------------------------------------------------------
        ' ID_kyujinhyoBtn
        strTmp = FNC_GetElementById_kyujinhyoBtn_Value(objO)
        ' Empty means either no ID_form_1 or an empty button value; in both cases no button pair
        ' is written.
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_kyujinhyoBtn_Name(objO)
            strWork += "="
            ' Only the button value passes through FNC_StrToByte. The six hidden-input values
            ' below are appended exactly as read. Example: button name b and value v give "?&b=" &
            ' FNC_StrToByte(v).
            strWork &= FNC_StrToByte(strTmp)
        End If

        'ID_kjhyoKjNo
        strTmp = FNC_GetElementById_Value(objO, "ID_kjhyoKjNo")
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_Name(objO, "ID_kjhyoKjNo")
            strWork += "="
            strWork += strTmp
        End If
        'ID_kjhyoKjKbn
        strTmp = FNC_GetElementById_Value(objO, "ID_kjhyoKjKbn")
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_Name(objO, "ID_kjhyoKjKbn")
            strWork += "="
            strWork += strTmp
        End If
        'ID_kjhyoKsNo
        strTmp = FNC_GetElementById_Value(objO, "ID_kjhyoKsNo")
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_Name(objO, "ID_kjhyoKsNo")
            strWork += "="
            strWork += strTmp
        End If
        'ID_screenId
        strTmp = FNC_GetElementById_Value(objO, "ID_screenId")
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_Name(objO, "ID_screenId")
            strWork += "="
            strWork += strTmp
        End If
        'ID_maba_vrbs
        strTmp = FNC_GetElementById_Value(objO, "ID_maba_vrbs")
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_Name(objO, "ID_maba_vrbs")
            strWork += "="
            strWork += strTmp
        End If
        'ID_preCheckFlg
        strTmp = FNC_GetElementById_Value(objO, "ID_preCheckFlg")
        If strTmp <> "" Then
            strWork += "&"
            strWork += FNC_GetElementById_Name(objO, "ID_preCheckFlg")
            strWork += "="
            strWork += strTmp
        End If
        ' Example with only ID_kjhyoKjNo present, named n with value 7: the result is the base
        ' address followed by "?&n=7".
        Return strWork
ERR_TRAP:
        ' If SUB_ERROR_CHK returns, the function ends with no Return, so callers receive Nothing
        ' instead of a partial URL.
        SUB_ERROR_CHK("MD_FNC_TAG_ID", "FNC_GET_PDF_URL", Err.Number, Err.Description, Nothing)

    End Function

End Module
