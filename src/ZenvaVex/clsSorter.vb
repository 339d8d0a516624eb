''' <summary>
''' Sorting helpers that run each sort through a DataView, so every result is a new table or array.
''' </summary>
Public Class clsSorter
    ' ***********************************************************************
    ' Function gfnc_objSortDataTable
    '
    ' Description: This function sorts a datatable based upon the 'sort key'
    '              that is passed as a parameter to the function.  There are
    '              two parameters to this function, 1, the datatable to be
    '              sorted, 2, the sort key.  The sort key is in the form
    '              of column name + sort direction (ie: "FNAME DESC, LNAME ASC"
    '              sort in descending/ascending order (depending on the order
    '              specified and sort by the column specified (FNAME and LNAME in
    '              the example)
    '
    ' Parameters: (1) objDataTable  AS DATATABLE [in]
    '             (2) strSortKey    AS STRING    [in]
    '
    ' Returns: DATATABLE
    '
    ' Notes: If a calling procedure does not require the sort key to be
    '        determined based upon the data within the datatable, use the
    '        alternate sort procedure gfnc_objSortArray (1 of 3 different
    '        methods which directly accepts an array of a specific datatype
    '        and returns the same type declared array.
    ' ***********************************************************************
    Public Function gfnc_objSortDataTable(ByVal objDataTable As DataTable, _
                                          ByVal strSortKey As String) As DataTable
        ' Setting Sort on DefaultView changes the caller's table, so its default view stays sorted
        ' by this key after the call. A Nothing table fails here, and a key that names no column
        ' of the table throws when assigned.
        Dim objDataView As DataView = objDataTable.DefaultView

        'Sort the datatable based on the sort key provided
        objDataView.Sort = strSortKey
        ' ToTable copies the rows in view order into a new table, so the caller's rows are not
        ' reordered. An empty key gives the rows in their original order.
        Return objDataView.ToTable
    End Function

    ' ***********************************************************************
    ' Function gfnc_objSortArray
    '
    ' Description: This function sorts a string array (dynamic or fixed).
    '              There is only one parameter to this function which is
    '              the array to be sorted.  The sorted values are returned
    '              in a new array; the array passed in is not changed.
    '
    ' Parameters: (1) strValue() AS STRING [in]
    '
    ' Returns: STRING ARRAY
    '
    ' Notes: If a calling procedure has an unsorted array which needs to be sorted,
    '        then simply pass the array as the parameter.  The array must be
    '        a single dimension and the datatype of the array must be
    '        specified in the function call.
    ' ***********************************************************************
    Public Function gfnc_objSortArray(ByVal strValue() As String) As String()
        Dim intElementCount As Integer
        Dim intRowCount As Integer
        Dim objColumn As DataColumn
        Dim objDataTable As DataTable
        Dim objDataRow As DataRow
        Dim strOutputArray() As String = Nothing

        'Initialize data table object and datarow object
        objDataTable = New DataTable
        objDataRow = Nothing

        'Determine the number of elements in the array
        intElementCount = strValue.Length

        'Create the data column
        objColumn = New DataColumn("SortField", _
                                   System.Type.GetType("System.String"))

        'Add the data column to the data table object
        objDataTable.Columns.Add(objColumn)

        'Add the array values to the datatable object
        For intRowCount = 0 To intElementCount - 1
            objDataRow = objDataTable.NewRow()
            objDataRow(0) = strValue(intRowCount)
            objDataTable.Rows.Add(objDataRow)
        Next intRowCount

        'Sort the datatable
        objDataTable = gfnc_objSortDataTable(objDataTable, "SortField")

        'Re-dimension the sorted output array
        ReDim strOutputArray(objDataTable.Rows.Count - 1)

        'Load the output array from the sorted datatable
        For intRowCount = 0 To objDataTable.Rows.Count - 1
            ' Item(0) is the single "SortField" column. Duplicates are kept, one row for each
            ' element.
            strOutputArray(intRowCount) = objDataTable.Rows(intRowCount).Item(0).ToString
        Next intRowCount
        Return strOutputArray
    End Function

    ' ***********************************************************************
    ' Function gfnc_objSortArray
    '
    ' Description: This function sorts an integer array (dynamic or fixed).
    '              There is only one parameter to this function which is
    '              the array to be sorted.  The sorted values are returned
    '              in a new array; the array passed in is not changed.
    '
    ' Parameters: (1) intValue() AS INTEGER [in]
    '
    ' Returns: INTEGER ARRAY
    '
    ' Notes: If a calling procedure has an unsorted array which needs to be sorted,
    '        then simply pass the array as the parameter.  The array must be
    '        a single dimension and the datatype of the array must be
    '        specified in the function call.
    ' ***********************************************************************
    Public Function gfnc_objSortArray(ByVal intValue() As Integer) As Integer()
        Dim intOutputArray() As Integer = Nothing
        Dim intElementCount As Integer
        Dim intRowCount As Integer
        Dim objColumn As DataColumn
        Dim objDataTable As New DataTable
        Dim objDataRow As DataRow = Nothing

        'Determine the number of elements in the array
        intElementCount = intValue.Length

        'Create the data column
        objColumn = New DataColumn("SortField", _
                                   System.Type.GetType("System.Int32"))

        'Add the data column to the data table object
        objDataTable.Columns.Add(objColumn)

        'Add the array values to the datatable object
        For intRowCount = 0 To intElementCount - 1
            objDataRow = objDataTable.NewRow()
            objDataRow(0) = intValue(intRowCount)
            objDataTable.Rows.Add(objDataRow)
        Next intRowCount

        'Sort the datatable
        objDataTable = gfnc_objSortDataTable(objDataTable, "SortField")

        'Re-dimension the sorted output array
        ReDim intOutputArray(objDataTable.Rows.Count - 1)

        'Load the output array from the sorted datatable
        For intRowCount = 0 To objDataTable.Rows.Count - 1
            ' Each cell holds the Int32 that was stored, so CInt does not change the value.
            intOutputArray(intRowCount) = CInt(objDataTable.Rows(intRowCount).Item(0))
        Next intRowCount
        Return intOutputArray
    End Function

    ' ***********************************************************************
    ' Function gfnc_objSortArray
    '
    ' Description: This function sorts a date array (dynamic or fixed).
    '              There is only one parameter to this function which is
    '              the array to be sorted.  The sorted values are returned
    '              in a new array; the array passed in is not changed.
    '
    ' Parameters: (1) datValue() AS DATE [in]
    '
    ' Returns: DATE ARRAY
    '
    ' Notes: If a calling procedure has an unsorted array which needs to be sorted,
    '        then simply pass the array as the parameter.  The array must be
    '        a single dimension and the datatype of the array must be
    '        specified in the function call.
    ' ***********************************************************************
    Public Function gfnc_objSortArray(ByVal datValue() As Date) As Date()
        Dim datOutputArray() As Date = Nothing
        Dim intElementCount As Integer
        Dim intRowCount As Integer
        Dim objColumn As DataColumn
        Dim objDataTable As New DataTable
        Dim objDataRow As DataRow = Nothing

        'Determine the number of elements in the array
        intElementCount = datValue.Length

        'Create the data column
        objColumn = New DataColumn("SortField", _
                                   System.Type.GetType("System.DateTime"))

        'Add the data column to the data table object
        objDataTable.Columns.Add(objColumn)

        'Add the array values to the datatable object
        For intRowCount = 0 To intElementCount - 1
            objDataRow = objDataTable.NewRow()
            objDataRow(0) = datValue(intRowCount)
            objDataTable.Rows.Add(objDataRow)
        Next intRowCount

        'Sort the datatable
        objDataTable = gfnc_objSortDataTable(objDataTable, "SortField")

        'Re-dimension the sorted output array
        ReDim datOutputArray(objDataTable.Rows.Count - 1)

        'Load the output array from the sorted datatable
        For intRowCount = 0 To objDataTable.Rows.Count - 1
            datOutputArray(intRowCount) = CDate(objDataTable.Rows(intRowCount).Item(0))
        Next intRowCount
        Return datOutputArray
    End Function

End Class
