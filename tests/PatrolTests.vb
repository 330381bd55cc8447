Imports Gecko.DOM

' The Hello Work site's stand-in on a free local port, with 11 postings written from one sample
' with other 求人番号 and 受付年月日.
Public Class HelloWorkSite
    Implements IDisposable

    Public ReadOnly strListUrl As String
    ' 求人番号, the oldest 受付年月日 first
    Public ReadOnly strKjNos As New SortedList(Of Integer, String)
    Private ReadOnly objServer As Process

    Public Sub New()
        Dim strFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "hellowork-" & Guid.NewGuid().ToString("N"))).FullName
        Dim strSample As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "postings", "13080-11122201.html"))
        For intI As Integer = 1 To 11
            ' 7 and 11 share no factor, so the days for 1 to 11 are all different: 1 gives 8, 2
            ' gives 4, 11 gives 1. SortedList.Add would throw on a repeat.
            Dim intDay As Integer = (intI * 7) Mod 11 + 1
            strKjNos.Add(intDay, "13080-" & (50000000 + intI))
            ' Each copy takes its new 求人番号 and 受付年月日 and is named after its 求人番号.
            IO.File.WriteAllText(IO.Path.Combine(strFolder, strKjNos(intDay) & ".html"), strSample.Replace("13080-11122201", strKjNos(intDay)).Replace("2020年6月3日", "2020年5月" & intDay & "日"))
        Next
        ' Port 0 lets the system pick a free port, which is read and then released for the server
        ' to take.
        Dim objPort As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objPort.Start()
        Dim intPort As Integer = DirectCast(objPort.LocalEndpoint, Net.IPEndPoint).Port
        objPort.Stop()
        objServer = Process.Start(New ProcessStartInfo("mono", "hellowork.exe " & intPort & " """ & strFolder & """") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        strListUrl = "http://127.0.0.1:" & intPort & "/kensaku/GECA110010.do"
        ' Polls the list up to 100 times, 100 ms apart, until the server answers; if it never
        ' does, the constructor still returns.
        For intTry As Integer = 1 To 100
            Try
                Call New Net.WebClient().DownloadString(strListUrl)
                Exit For
            Catch ex As Net.WebException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        objServer.Kill()
    End Sub
End Class

' Job 1: the patrol of the search list, from the main form.
Public Class PatrolTests
    Implements IClassFixture(Of HelloWorkSite)

    Private ReadOnly objSite As HelloWorkSite

    Public Sub New(objS As HelloWorkSite)
        objSite = objS
    End Sub

    Private Function FNC_LIST_FORM() As FRM_MAIN
        Dim objF As FRM_MAIN = FNC_FORM()
        SUB_GWB_CHK(FNC_URL_INPUT(objF.GWB_LIST, objSite.strListUrl), 0)
        Return objF
    End Function

    ' 求人番号 of the postings that the list shows, in its order
    Private Function FNC_SHOWN(objF As FRM_MAIN) As String()
        ' Only cells of five digits, a dash and eight digits match, which leaves out the 職種 cells.
        Return Regex.Matches(FNC_GET_HTML(objF.GWB_LIST), "<td>(\d{5}-\d{8})</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    <Fact>
    Public Sub PatrolSavesEveryPostingOnceInTheChosenOrder()
        FNC_QUERY("DELETE FROM T_JOB_GENERAL")
        Using objF As FRM_MAIN = FNC_LIST_FORM()
            objF.CMB_DISP_NUM.SelectedIndex = 0
            ' Ten a page and sort index 1, oldest first, so the patrol crosses two pages; the rows
            ' in insert order must be every 求人番号 once, oldest first.
            objF.CMB_SORT.SelectedIndex = 1
            objF.BTN_PATROL.PerformClick()
            Assert.Equal("巡回終了", objF.LBL_STATUS.Text)
        End Using
        Assert.Equal(objSite.strKjNos.Values, FNC_QUERY("SELECT 求人番号 FROM T_JOB_GENERAL ORDER BY rowid").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub TheListTakesTheNewSizeOrderAndPage()
        Using objF As FRM_MAIN = FNC_LIST_FORM()
            ' The first GET shows all 11 postings on one page, since its display size is 30.
            Assert.Equal(11, FNC_GET_PAGE_TOTAL_KENSU(objF.GWB_LIST))
            Assert.Equal(11, FNC_SHOWN(objF).Length)

            ' Display index 0 gives ten a page, newest first, so the list shows the last ten keys
            ' in reverse.
            SUB_DISP_NUM_CHANGE(objF.GWB_LIST, 0)
            SUB_GWB_CHK(objF.GWB_LIST, 0)
            Assert.Equal(objSite.strKjNos.Values.Reverse().Take(10), FNC_SHOWN(objF))

            SUB_SORT_CHANGE(objF.GWB_LIST, 1)
            SUB_GWB_CHK(objF.GWB_LIST, 0)
            Assert.Equal(objSite.strKjNos.Values.Take(10), FNC_SHOWN(objF))
            ' A sort change starts again from page 1.
            Assert.Equal(1, FNC_GET_NOW_PAGE(objF.GWB_LIST))

            SUB_SUBMIT(objF.GWB_LIST, "fwListNaviBtnNext")
            SUB_GWB_CHK(objF.GWB_LIST, 0)
            Assert.Equal(2, FNC_GET_NOW_PAGE(objF.GWB_LIST))
            ' Page 2 holds the one posting left over, the newest.
            Assert.Equal(objSite.strKjNos.Values.Skip(10), FNC_SHOWN(objF))
        End Using
    End Sub

    <Fact>
    Public Sub ReadsTheChecked求人区分()
        Using objF As FRM_MAIN = FNC_LIST_FORM()
            Assert.Equal("1", FNC_kjKbnRadioBtn(objF.GWB_LIST))
            ' The radio buttons carry the values 1 to 6 in order, so checking the third one reads
            ' as 3.
            DirectCast(objF.GWB_LIST.Document.GetElementsByName("kjKbnRadioBtn")(2), GeckoInputElement).Click()
            Assert.Equal("3", FNC_kjKbnRadioBtn(objF.GWB_LIST))
        End Using
    End Sub
End Class
