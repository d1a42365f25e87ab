''' <summary>
''' The company database that the lookups read; the caller sets its type and connection string when it picks the company.
''' </summary>
Public Module DBModule
	Public dsnCompType As String
	Public dsnCompStr As String

	''' <summary>
	''' Type "SQL" is SQL Server; any other type, such as "ODBC", opens the connection string through ODBC.
	''' </summary>
	Public Function getdata(ByVal dsnType As String, ByVal dsnStr As String, ByVal sql As String) As DataTable
		Dim conn As Common.DbConnection
		If dsnType = "SQL" Then
			conn = New SqlConnection(dsnStr)
		Else
			conn = New OdbcConnection(dsnStr)
		End If
		getdata = New DataTable
		Using conn
			conn.Open()
			Using cmd = conn.CreateCommand()
				cmd.CommandText = sql
				getdata.Load(cmd.ExecuteReader())
			End Using
		End Using
	End Function
End Module
