''' <summary>
''' Holds the values that every module shares: the browsers' load flags and the database.
''' </summary>
Module MD_PUBLIC
    ' Load flags, one entry per browser index (0 the search list, 1 the posting). The main form's
    ' handlers clear them when a navigation starts and set each on its event: ready state
    ' changed, document completed, navigated.
    Public blnRSC(1) As Boolean
    Public blnDC(1) As Boolean
    Public blnNE(1) As Boolean

    ' The program's database and error log, beside the program.
    Public strCs2 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DB_JOB.accdb")
    Public strErrLog As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ERROR.log")
End Module
