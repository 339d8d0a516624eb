''' <summary>
''' Checks clsSorter's two sorts, each returning a new sorted result while the input keeps its
''' order. For the key "FNAME DESC, LNAME ASC", Bob comes first because B sorts above A in
''' descending order, and then the two Ann rows follow by surname, Abe before Zed. The array sort
''' keeps duplicates for strings, integers and dates alike.
''' </summary>
Public Class SorterTests

    <Fact>
    Public Sub SortDataTableReturnsANewTableByTheKey()
        Dim objTable As New DataTable
        objTable.Columns.Add("FNAME", GetType(String))
        objTable.Columns.Add("LNAME", GetType(String))
        objTable.Rows.Add("Ann", "Zed")
        objTable.Rows.Add("Bob", "Lee")
        objTable.Rows.Add("Ann", "Abe")

        Dim objSorted As DataTable = New clsSorter().gfnc_objSortDataTable(objTable, "FNAME DESC, LNAME ASC")

        Assert.Equal({"Bob Lee", "Ann Abe", "Ann Zed"},
                     objSorted.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & " " & r(1).ToString))
        ' The source table's rows must still be in their insertion order.
        Assert.Equal({"Zed", "Lee", "Abe"}, objTable.Rows.Cast(Of DataRow).Select(Function(r) r(1).ToString))
    End Sub

    <Fact>
    Public Sub SortArrayKeepsDuplicatesForEachType()
        Dim objSorter As New clsSorter
        Dim strValues() As String = {"pear", "apple", "fig", "apple"}

        Assert.Equal({"apple", "apple", "fig", "pear"}, objSorter.gfnc_objSortArray(strValues))
        Assert.Equal({"pear", "apple", "fig", "apple"}, strValues)
        Assert.Equal({-3, 2, 2, 10}, objSorter.gfnc_objSortArray({10, 2, -3, 2}))
        Assert.Equal({#1/2/1999#, #3/4/2020#, #3/4/2020#},
                     objSorter.gfnc_objSortArray({#3/4/2020#, #1/2/1999#, #3/4/2020#}))
    End Sub
End Class
