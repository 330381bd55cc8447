Imports Gecko

' Job 2 and 3: a posting shown in the form's posting browser is saved as one row.
Public Class JobSaveTests
    ''' <summary>
    ''' T_JOB_GENERAL is cleared first, so the single row counted below can only come from this
    ''' run's write.
    ''' </summary>
    <Fact>
    Public Sub SavesThePostingShownInThePostingBrowser()
        FNC_QUERY("DELETE FROM T_JOB_GENERAL")
        Using objF As FRM_MAIN = FNC_FORM()
            ' The posting is loaded into GWB_JOB and checked with index 1, the posting browser's
            ' flags, before it is written.
            SUB_GWB_CHK(FNC_URL_INPUT(objF.GWB_JOB, FNC_SAMPLE_URL("27010-98765401")), 1)
            SUB_JOB_GENERAL_WRITE(objF.GWB_JOB)
        End Using
        Dim objT As DataTable = FNC_QUERY("SELECT * FROM T_JOB_GENERAL")
        Assert.Equal(1, objT.Rows.Count)
        Dim objR As DataRow = objT.Rows(0)
        Assert.Equal("27010-98765401", objR("求人番号"))
        Assert.Equal("パート労働者" & vbCrLf & "正社員以外の名称" & vbCrLf & "パートタイマー" & vbCrLf & "正社員登用の有無" & vbCrLf & "なし", objR("雇用形態"))
        ' A value with a quote is saved as it is.
        Assert.Equal("創業40年、地域に根ざした商社です。Smith's Bakery の代理店です。", objR("会社の特長"))
        Assert.False(IsDBNull(objR("更新日")))
        ' The sample has no home page, so that column is stored as Null, not as empty text.
        Assert.True(IsDBNull(objR("ホームページ")))
    End Sub

    <Fact>
    Public Sub WaitsUntilThePageIsLoaded()
        Using objF As FRM_MAIN = FNC_FORM()
            FNC_URL_INPUT(objF.GWB_JOB, FNC_SAMPLE_URL("13010-12345601"))
            Assert.True(FNC_GWB_CHK(objF.GWB_JOB, 1))
            ' The empty loop turns until FNC_GWB_CHK gives False; only then is the 求人番号 read from
            ' the page.
            Do While FNC_GWB_CHK(objF.GWB_JOB, 1)
            Loop
            Assert.Equal("13010-12345601", FNC_GetElementById_TextContent(objF.GWB_JOB, "ID_kjNo"))
        End Using
    End Sub
End Class

Public Class ErrorTests
    <Fact>
    Public Sub AnInsertTheDatabaseRefusesIsLoggedAndReturns()
        Dim strCs2Was As String = strCs2
        Dim strEmpty As String = IO.Path.GetTempFileName()
        strCs2 = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strEmpty
        ' strCs2 points at an empty temporary file and is restored in Finally, so later tests
        ' reach the real database.
        Try
            SUB_INSERT_JOB_GENERAL(New ST_JOB_GENERAL With {.str求人番号 = "13010-99999901"})
        Finally
            strCs2 = strCs2Was
        End Try
        Dim strLast As String = IO.File.ReadAllLines(strErrLog).Last()
        ' The insert must return rather than throw, leaving a last log line with this module,
        ' procedure, a numeric error number and the table.
        Assert.Matches("^.+\tMD_SUB_SQL_INSERT\tSUB_INSERT_JOB_GENERAL\t\d+\t.*T_JOB_GENERAL", strLast)
    End Sub
End Class
