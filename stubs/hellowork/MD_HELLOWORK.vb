' Stand-in for the Hello Work site (ハローワークインターネットサービス): a small web server on
' 127.0.0.1. The job search list is computed from a folder of posting pages (sorted by 受付年月日,
' paged and counted); the posting pages are served from that folder; anything else is 404.
' Usage: hellowork.exe <port> <folder of posting pages>
Imports System.Net

Module MD_HELLOWORK
    Const LIST_PATH As String = "/kensaku/GECA110010.do"
    Const JOB_PATH As String = "/kensaku/kyujin/"

    Sub Main(args As String())
        Dim objL As New HttpListener
        objL.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        objL.Start()
        Do
            Dim objC As HttpListenerContext = objL.GetContext()
            Dim strHtml As String = Nothing
            Try
                strHtml = FNC_PAGE(objC.Request, args(1))
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
            If strHtml Is Nothing Then
                objC.Response.StatusCode = 404
                strHtml = "<html><head><title>404 Not Found</title></head><body>Not Found</body></html>"
            End If
            Dim bytB As Byte() = Text.Encoding.UTF8.GetBytes(strHtml)
            objC.Response.ContentType = "text/html; charset=UTF-8"
            objC.Response.OutputStream.Write(bytB, 0, bytB.Length)
            objC.Response.Close()
        Loop
    End Sub

    ' The page for a request, or Nothing where there is none.
    Function FNC_PAGE(objR As HttpListenerRequest, strFolder As String) As String
        If objR.Url.AbsolutePath.StartsWith(JOB_PATH) Then
            Dim strFile As String = IO.Path.Combine(strFolder, IO.Path.GetFileName(objR.Url.AbsolutePath))
            Return If(IO.File.Exists(strFile), IO.File.ReadAllText(strFile), Nothing)
        End If
        If objR.Url.AbsolutePath <> LIST_PATH Then Return Nothing
        If objR.HttpMethod = "GET" Then Return FNC_LIST(objR.Url, strFolder, "1", "30", 1, "1")

        Dim objF As Specialized.NameValueCollection
        Using objS As New IO.StreamReader(objR.InputStream, Text.Encoding.UTF8)
            objF = Web.HttpUtility.ParseQueryString(objS.ReadToEnd())
        End Using
        ' 並び順・表示件数の変更は1ページ目から、「次へ」は次のページ
        Dim intPage As Integer
        If objF("action") = "listCmbChange" Then
            intPage = 1
        ElseIf objF("fwListNaviBtnNext") IsNot Nothing Then
            intPage = CInt(objF("fwListNowPage")) + 1
        Else
            Return Nothing
        End If
        ' The checked 求人区分 is only echoed back as checked; the list still holds every posting in
        ' the folder, unlike the real site, which searches by 求人区分.
        Return FNC_LIST(objR.Url, strFolder, objF("fwListNaviSort"), objF("fwListNaviDisp"), intPage, If(objF("kjKbnRadioBtn"), "1"))
    End Function

    ' 求人情報検索・一覧: strSort 1 受付年月日の新しい順 / 2 古い順, strDisp 1ページの件数
    Function FNC_LIST(objUrl As Uri, strFolder As String, strSort As String, strDisp As String, intPage As Integer, strKbn As String) As String
        Dim objParser As New AngleSharp.Html.Parser.HtmlParser()
        Dim objJobs = From strF In IO.Directory.GetFiles(strFolder, "*.html")
                      Let objD = objParser.ParseDocument(IO.File.ReadAllText(strF))
                      Select strFile = IO.Path.GetFileName(strF),
                             strKjNo = objD.GetElementById("ID_kjNo").TextContent,
                             datUktk = Date.ParseExact(objD.GetElementById("ID_uktkYmd").TextContent.Trim(), "yyyy年M月d日", Globalization.CultureInfo.InvariantCulture),
                             strSksu = objD.GetElementById("ID_sksu").TextContent
        objJobs = If(strSort = "2", objJobs.OrderBy(Function(j) j.datUktk).ThenBy(Function(j) j.strKjNo),
                                    objJobs.OrderByDescending(Function(j) j.datUktk).ThenBy(Function(j) j.strKjNo)).ToList()
        Dim intDisp As Integer = CInt(strDisp)
        Dim intTotal As Integer = objJobs.Count()

        Dim objH As New Text.StringBuilder
        objH.AppendLine("<!DOCTYPE html>")
        objH.AppendLine("<html lang=""ja""><head><meta charset=""UTF-8""><title>ハローワークインターネットサービス - 求人情報検索・一覧</title></head><body>")
        objH.AppendLine("<form method=""post"" action=""GECA110010.do"">")
        Dim strKbnNames As String() = {"一般（フルタイム）", "一般（パート）", "新卒・既卒", "季節", "出稼ぎ", "障害のある方"}
        For intI As Integer = 1 To strKbnNames.Length
            objH.AppendFormat("<label><input type=""radio"" name=""kjKbnRadioBtn"" value=""{0}""{1}>{2}</label>", intI, If(CStr(intI) = strKbn, " checked", ""), strKbnNames(intI - 1)).AppendLine()
        Next
        objH.AppendFormat("<div>並び順 <input type=""text"" name=""fwListNaviSort"" value=""{0}""> 表示件数 <input type=""text"" name=""fwListNaviDisp"" value=""{1}""></div>", Web.HttpUtility.HtmlAttributeEncode(strSort), intDisp).AppendLine()
        objH.AppendLine("<input type=""hidden"" name=""action"" value="""">")
        objH.AppendFormat("<input type=""hidden"" name=""fwListNowPage"" value=""{0}"">", intPage).AppendLine()
        objH.AppendFormat("<div><input type=""text"" id=""ID_kyujinkensu"" value=""{0}"" readonly>件</div>", intTotal).AppendLine()
        If intPage * intDisp < intTotal Then objH.AppendLine("<input type=""submit"" name=""fwListNaviBtnNext"" value=""次へ＞"">")
        objH.AppendLine("</form>")
        objH.AppendLine("<table><tr><th>求人番号</th><th>職種</th><th></th></tr>")
        For Each objJ In objJobs.Skip((intPage - 1) * intDisp).Take(intDisp)
            objH.AppendFormat("<tr><td>{0}</td><td>{1}</td><td><a href=""{2}"">詳細を表示</a></td></tr>", Web.HttpUtility.HtmlEncode(objJ.strKjNo), Web.HttpUtility.HtmlEncode(objJ.strSksu),
                              New Uri(objUrl, JOB_PATH & Uri.EscapeDataString(objJ.strFile)).AbsoluteUri).AppendLine()
        Next
        objH.AppendLine("</table></body></html>")
        Return objH.ToString()
    End Function
End Module
