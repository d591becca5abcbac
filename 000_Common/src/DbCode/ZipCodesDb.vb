Imports System.Data.Common

Namespace DbCode

    Public Module ZipCodesDb
        Public path2db As String

        ''' <summary>
        ''' Columns 0, 1 and 2 are city, state and zip, one row per city the zip serves.
        ''' </summary>
        Public Function GetCityState(ByVal zipcode As String, ByRef dreader As DbDataReader) As Boolean
            Return _SQLite.Read(path2db, "Select [City], [State], [Zip] From ZipCodes Where [Zip] = @Zip Order by [City]", dreader, "@Zip", zipcode)
        End Function
    End Module

End Namespace
