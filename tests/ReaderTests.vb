' The rules that the page readers and the small functions rest on.
Public Class ReaderTests
    <Fact>
    Public Sub ReadsThePostingPageByItsRules()
        Using objF As FRM_MAIN = FNC_FORM()
            ' A posting that leaves optional fields out: a label is written only with its value.
            SUB_GWB_CHK(FNC_URL_INPUT(objF.GWB_JOB, FNC_SAMPLE_URL("13080-11122201")), 1)
            Assert.Equal("正社員以外", FNC_雇用形態(objF.GWB_JOB))
            Assert.Equal("就業場所" & vbCrLf & "事業所所在地と同じ" & vbCrLf & "東京都文京区後楽１－９－２０", FNC_就業場所(objF.GWB_JOB))
            ' The empty kSNo is left out.
            Assert.Equal("https://www.hellowork.mhlw.go.jp/kensaku/GECA110020.do?&kyujinhyoBtn=%E6%B1%82%E4%BA%BA%E7%A5%A8%E3%82%92%E8%A1%A8%E7%A4%BA&kJNo=1308011122201&kJKbn=1&screenId=GECA110020&maba_vrbs=infTkRiyoDantaiBtn&preCheckFlg=false", FNC_GET_PDF_URL(objF.GWB_JOB))

            ' The licence pairs, each after an empty line, then the other licence values.
            SUB_GWB_CHK(FNC_URL_INPUT(objF.GWB_JOB, FNC_SAMPLE_URL("13010-12345601")), 1)
            Assert.Equal(String.Join(vbCrLf, "あり", "免許・資格名", "", "普通自動車免許", "必須", "", "日商簿記検定２級", "あれば尚可", "普通自動車運転免許　ＡＴ限定可"), FNC_必要な免許_資格(objF.GWB_JOB))
            Assert.Equal("https://www.example.co.jp/", FNC_ホームページ(objF.GWB_JOB))

            Dim strHtml As String = FNC_GET_HTML(objF.GWB_JOB)
            Assert.StartsWith("<html lang=""ja""><head>", strHtml)
            Assert.DoesNotContain(vbLf, strHtml)
            Assert.True(FNC_PAGE_CHK(strHtml))
        End Using
    End Sub

    <Fact>
    Public Sub SmallRules()
        Assert.Equal(3, FNC_PAGE_TOTAL(45, 20))
        Assert.Equal(2, FNC_PAGE_TOTAL(40, 20))
        Assert.Equal("Null", FNC_NS("", Nothing))
        Assert.Equal("a" & vbCrLf & "b", FNC_DEL_LAST_CRLF("a" & vbCrLf & "b" & vbCrLf))
        Assert.Equal("", FNC_DEL_LAST_CRLF(""))
        Assert.Equal("%E6%B1%82%41", FNC_StrToByte("求A"))
        Assert.False(FNC_PAGE_CHK("<html><head><title>ハローワークインターネットサービス - 求人情報検索・一覧</title></head></html>"))
    End Sub
End Class
