''' <summary>
''' The lookups over ODBC on the local PostgreSQL that test.sh fills from data.sql, two rows a table in reverse display order.
''' </summary>
Public Class ICModuleTests
	''' <summary>
	''' xUnit builds a new instance per test, so these shared fields are reset to ODBC before each
	''' test, even after SqlTypeGoesToSqlServer changes them.
	''' </summary>
	Public Sub New()
		dsnCompType = "ODBC"
		dsnCompStr = "Driver={PostgreSQL Unicode};Server=localhost;Database=enadb2000;Uid=sa;Pwd=sa"
	End Sub

	''' <summary>
	''' Gives one "value|value;" entry per row, so two rows read as "P2|Bridge;P1|Road;", and an
	''' empty table gives "".
	''' </summary>
	Private Function Rows(ByVal t As DataTable) As String
		Rows = ""
		For Each r As DataRow In t.Rows
			Rows &= String.Join("|", r.ItemArray) & ";"
		Next
	End Function

	<Fact> Public Sub GetProjectsByDesc()
		Assert.Equal("P2|Bridge;P1|Road;", Rows(GetProjects()))
	End Sub

	<Fact> Public Sub GetItemCodeByDesc()
		Assert.Equal("I2|Pipe;I1|Valve;", Rows(GetItemCode()))
	End Sub

	<Fact> Public Sub GetItemGroupNamesOnly()
		Dim t = GetItemGroup()
		Assert.Equal("itemgroup", t.Columns(0).ColumnName)
		Assert.Equal("Parts;Tools;", Rows(t))
	End Sub

	<Fact> Public Sub GetItemTypeNamesOnly()
		Dim t = GetItemType()
		Assert.Equal("itemtype", t.Columns(0).ColumnName)
		Assert.Equal("Service;Stock;", Rows(t))
	End Sub

	<Fact> Public Sub GetCtrlItemsByDesc()
		Assert.Equal("C2|Batch;C1|Serial;", Rows(GetCtrlItems()))
	End Sub

	<Fact> Public Sub SqlTypeGoesToSqlServer()
		dsnCompType = "SQL"
		' Port 1 with a one-second timeout makes the connect fail fast, and a SqlException shows
		' that "SQL" picked SqlConnection rather than ODBC.
		dsnCompStr = "Server=localhost,1;Connect Timeout=1"
		Assert.Throws(Of Microsoft.Data.SqlClient.SqlException)(Function() GetProjects())
	End Sub
End Class
