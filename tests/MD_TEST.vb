Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Helpers: the program's own form, the sample postings, and a look into the program's database.
Module MD_TEST
    Function FNC_FORM() As FRM_MAIN
        Dim objF As New FRM_MAIN
        ' Show raises the form's Load, so the list browser starts on the settings URL before the
        ' test goes on.
        objF.Show()
        Return objF
    End Function

    Function FNC_SAMPLE_URL(strKjNo As String) As String
        Return New Uri(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "postings", strKjNo & ".html")).AbsoluteUri
    End Function

    Function FNC_QUERY(strSql As String) As DataTable
        Dim objT As New DataTable
        ' Reads the program's DB_JOB.accdb directly through SQLite, not through the program's own
        ' database code.
        Using objC As New SqliteConnection("Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DB_JOB.accdb"))
            objC.Open()
            objT.Load(New SqliteCommand(strSql, objC).ExecuteReader())
        End Using
        Return objT
    End Function
End Module
