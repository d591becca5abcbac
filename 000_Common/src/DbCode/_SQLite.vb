Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace DbCode

    ''' <summary>
    ''' The .mdb paths hold SQLite databases. Parameters come in name/value pairs:
    ''' "@Zip", "13502".
    ''' </summary>
    Public Module _SQLite

        ''' <summary>
        ''' Returns a command whose new connection is already open, and the caller must close it.
        ''' FailIfMissing=True turns a wrong path into an error instead of an empty new database.
        ''' </summary>
        Public Function Create_Command(ByVal path2db As String, ByVal sql As String, ByVal pairs() As Object) As DbCommand
            Dim conn As New SqliteConnection(String.Concat("Data Source=", path2db, ";FailIfMissing=True"))
            Dim cmd As New SqliteCommand(sql, conn)
            ' Even indexes hold names and odd ones values. With 5 items, i runs 0 and 2 and the
            ' fifth is ignored; an empty array adds none.
            For i As Integer = 0 To pairs.Length - 2 Step 2
                ' A Nothing value, including an empty Boolean?, becomes DBNull so SQL sees NULL;
                ' Set_ManifestDate's "@IsGround Is Null" relies on this.
                cmd.Parameters.AddWithValue(CStr(pairs(i)), If(pairs(i + 1), DBNull.Value))
            Next
            conn.Open()
            Return cmd
        End Function

        ''' <summary>
        ''' Closing the reader closes its connection.
        ''' </summary>
        Public Function Read(ByVal path2db As String, ByVal sql As String, ByRef dreader As DbDataReader, ByVal ParamArray pairs() As Object) As Boolean
            Try
                ' CloseConnection ties the connection's life to the reader. On failure, dreader
                ' keeps its old value and the result stays False.
                dreader = Create_Command(path2db, sql, pairs).ExecuteReader(CommandBehavior.CloseConnection)
                Read = True
            Catch ex As Exception
                CommonCode._MsgBox.ErrorMessage(ex, "Failed to read from the database...", "")
            End Try
        End Function

        Public Function Execute(ByVal path2db As String, ByVal sql As String, ByVal ParamArray pairs() As Object) As Boolean
            Try
                Using cmd As DbCommand = Create_Command(path2db, sql, pairs)
                    ' The number of rows changed is discarded, so True means only that the
                    ' statement ran.
                    cmd.ExecuteNonQuery()
                    cmd.Connection.Close()
                End Using
                Execute = True
            Catch ex As Exception
                CommonCode._MsgBox.ErrorMessage(ex, "Failed to write to the database...", "")
            End Try
        End Function

    End Module

End Namespace
