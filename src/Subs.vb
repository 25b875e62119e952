' Lists the configured database's files on the server instance through master's catalog and logs
' each one, and plays optional click sounds gated by configuration flags.
Imports System.Data.SqlClient

Namespace QC3x
Partial Module Subs

	Private Declare Ansi Function APIBeep Lib "kernel32" Alias "Beep" (ByVal dwFreq As Integer, ByVal dwDuration As Integer) As Integer

	Public Sub List_DBs()
		Dim Conn As SqlConnection = New SqlConnection(SqlLogin("Data Source=" & Instance & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=90;User instance=False"))
		Dim SQ As SqlCommand = New SqlCommand("", Conn)
		Try
			Conn.Open()
			SQ.CommandText = "SELECT name, physical_name , state_desc FROM sys.master_files WHERE database_id = DB_ID(@db);"
			' A Nothing DB becomes an empty name so the parameter is always supplied.
			SQ.Parameters.AddWithValue("@db", If(DB, ""))
			Dim SR As SqlDataReader = SQ.ExecuteReader
			If SR.HasRows Then
				While SR.Read
					' Indices follow the SELECT order, so 2 is state and 1 is the file path.
					Log("DB: " & SR.GetString(0) & ", Status: " & SR.GetString(2) & ", File: " & SR.GetString(1))
				End While
			End If
			SR.Close()
		Catch ex As Exception
			LogExc(ex)
		Finally
			Conn.Close()
		End Try
	End Sub

#Region "Utility"

	Public Sub KeyClick()
		' The kernel32 beep is 2000 Hz for 15 ms.
		If Loaded AndAlso Config.KeyClick Then APIBeep(2000, &HF)
	End Sub

	Public Sub ResultClick()
		If Config.ResultClick Then Beep()
	End Sub

#End Region

End Module
End Namespace
