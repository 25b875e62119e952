Namespace QC3x
Partial Module Subs

    ''' <summary>
    ''' With the environment variable QC_SQLSERVER set (the SQL Server stand-in, for example
    ''' 127.0.0.1,14330, which Start puts in place of the LocalDB instance), a connection string
    ''' logs in with the stand-in's SQL login instead of Integrated Security. Without it the
    ''' string is returned unchanged.
    ''' </summary>
    Public Function SqlLogin(connection As String) As String
        If Environment.GetEnvironmentVariable("QC_SQLSERVER") Is Nothing Then Return connection
        Return Replace(connection, "Integrated Security=True", "User ID=qc;Password=qc", Compare:=CompareMethod.Text)
    End Function

End Module
End Namespace
