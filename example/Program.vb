''' <summary>
''' Prints the five lookups of the company database whose type and connection string are the two arguments.
''' </summary>
Module Program
	Sub Main(ByVal args As String())
		dsnCompType = args(0)
		dsnCompStr = args(1)
		Show("Projects", GetProjects())
		Show("Item codes", GetItemCode())
		Show("Item groups", GetItemGroup())
		Show("Item types", GetItemType())
		Show("Control items", GetCtrlItems())
	End Sub

	Sub Show(ByVal heading As String, ByVal t As DataTable)
		Console.WriteLine("== " & heading)
		For Each r As DataRow In t.Rows
			Console.WriteLine(String.Join(vbTab, r.ItemArray))
		Next
	End Sub
End Module
