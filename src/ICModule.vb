''' <summary>
''' Loads the project, item, item group, item type and control item lists, each as a DataTable from
''' a single query through getdata with dsnCompType and dsnCompStr, sorted by its description or
''' name column.
''' </summary>
Public Module ICModule
    Public Function GetProjects() As DataTable
        GetProjects = getdata(dsnCompType, dsnCompStr, "select * from glprojects order by projdesc")
    End Function

	Public Function GetItemCode() As DataTable
		GetItemCode = getdata(dsnCompType, dsnCompStr, "select * from icitems order by itemdesc")
	End Function

	Public Function GetItemGroup() As DataTable
		' Only the itemgroup column comes back, unlike the select * lists of projects and items.
		GetItemGroup = getdata(dsnCompType, dsnCompStr, "select itemgroup from icitemgroup order by itemgroup")
	End Function
	Public Function GetItemType() As DataTable
		GetItemType = getdata(dsnCompType, dsnCompStr, "select itemType from icitemType order by itemtype")
	End Function
	Public Function GetCtrlItems() As DataTable
		GetCtrlItems = getdata(dsnCompType, dsnCompStr, "select * from icitemctrl order by ctrldesc")
	End Function
End Module
