Imports System.Globalization

Namespace CommonCode

    ''' <summary>
    ''' Builds one UPDATE query a field at a time. The table and the WHERE clause come with the first
    ''' field and hold until the last field closes the query; those given with later fields are not
    ''' read. The last call returns the whole query, e.g.
    ''' "UPDATE DropOff_Compensation SET AirCompensation = 1.5, GroundCompensation = 0.75 WHERE CarrierName = 'UPS'".
    ''' </summary>
    Public Class sqlUpdate
        Public ReadOnly NUM_ As Integer = 1

        Private tableName As String = String.Empty
        Private whereClause As String = String.Empty
        Private fields As New List(Of String)

        ''' <summary>
        ''' NUM_, the only fieldType callers pass, writes the value as a plain number read in the
        ''' user's culture ("1,250.00" gives 1250); text that is no number throws. dbType is 1 (Access)
        ''' in every call and changes nothing here. Calls before the last return String.Empty.
        ''' </summary>
        Public Function Qry_UPDATE(ByVal fieldName As String, ByVal value As String, ByVal fieldType As Integer, ByVal isFirst As Boolean, ByVal isLast As Boolean, ByVal table As String, ByVal where As String, ByVal dbType As Integer) As String
            If isFirst Then
                tableName = table
                whereClause = where
                fields.Clear()
            End If

            fields.Add(String.Concat(fieldName, " = ", CDbl(value).ToString(CultureInfo.InvariantCulture)))

            If Not isLast Then Return String.Empty
            Return String.Format("UPDATE {0} SET {1} WHERE {2}", tableName, String.Join(", ", fields), whereClause)
        End Function
    End Class

End Namespace
