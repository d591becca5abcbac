''' <summary>
''' Autocomplete lists for text boxes. Each list keeps the row ID behind every name, and the box's
''' Tag holds the list's index, which GetItemID takes.
''' </summary>
Public Class _AutoComplete
    Private listItems As New List(Of List(Of KeyValuePair(Of String, Long)))

    ''' <summary>
    ''' index -1 adds a new list; any other index replaces that list.
    ''' </summary>
    Public Function Create_AutoCompleteCollection(ByVal txt As TextBox, ByVal idColumn As String, ByVal textColumn As String, ByVal dtable As DataTable, ByVal index As Integer) As Boolean
        Dim items As New List(Of KeyValuePair(Of String, Long))
        Dim source As New AutoCompleteStringCollection

        For Each aRow As DataRow In dtable.Rows
            If Not IsDBNull(aRow(textColumn)) Then
                items.Add(New KeyValuePair(Of String, Long)(CStr(aRow(textColumn)), CLng(aRow(idColumn))))
                source.Add(CStr(aRow(textColumn)))
            End If
        Next

        If -1 = index Then
            listItems.Add(items)
            index = listItems.Count - 1
        Else
            listItems(index) = items
        End If

        txt.AutoCompleteCustomSource = source
        txt.AutoCompleteSource = AutoCompleteSource.CustomSource
        txt.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        txt.Tag = index
        Return True
    End Function

    ''' <summary>
    ''' Runs the query, whose column 0 is the ID and column textColumnIndex the text, and leaves its
    ''' rows in dtable.
    ''' </summary>
    Public Function Create_AutoCompleteCollection(ByVal txt As TextBox, ByVal textColumnIndex As Integer, ByVal path2db As String, ByVal sql2exe As String, ByRef dtable As DataTable, ByRef errString As String, ByVal index As Integer) As Boolean
        Dim dreader As System.Data.Common.DbDataReader = Nothing
        Try
            dreader = DbCode._SQLite.Create_Command(path2db, sql2exe, New Object() {}).ExecuteReader(CommandBehavior.CloseConnection)
            dtable = New DataTable
            dtable.Load(dreader)
            Return Create_AutoCompleteCollection(txt, dtable.Columns(0).ColumnName, dtable.Columns(textColumnIndex).ColumnName, dtable, index)
        Catch ex As Exception
            errString = ex.Message
            Return False
        Finally
            If dreader IsNot Nothing Then dreader.Close()
        End Try
    End Function

    Public Function Create_AutoCompleteCollection(ByVal txt As TextBox, ByVal textColumnIndex As Integer, ByVal path2db As String, ByVal sql2exe As String, ByRef errString As String, ByVal index As Integer) As Boolean
        Dim dtable As DataTable = Nothing
        Create_AutoCompleteCollection = Create_AutoCompleteCollection(txt, textColumnIndex, path2db, sql2exe, dtable, errString, index)
        If dtable IsNot Nothing Then dtable.Dispose()
    End Function

    ''' <summary>
    ''' The ID of the first item in list index whose text is the given text, ignoring case.
    ''' </summary>
    Public Function GetItemID(ByVal index As Integer, ByVal text As String, ByRef id As Long) As Boolean
        For Each item In listItems(index)
            If 0 = String.Compare(item.Key, text, True) Then
                id = item.Value
                Return True
            End If
        Next
        Return False
    End Function
End Class
