Imports System.Data.Common

Namespace CommonCode

    Public Module _ComboBox

        ''' <summary>
        ''' Adds the first column of every row, and closes the reader when isCloseReader is True.
        ''' </summary>
        Public Function AddValues(ByVal cmb As ComboBox, ByVal dreader As DbDataReader, ByVal isCloseReader As Boolean) As Boolean
            Try
                While dreader.Read
                    cmb.Items.Add(_Convert.Null2DefaultValue(dreader.Item(0), ""))
                End While
                AddValues = True
            Catch ex As Exception
                _MsgBox.ErrorMessage(ex, String.Concat("Failed to fill ", cmb.Name, "..."), "")
            Finally
                If isCloseReader Then dreader.Close()
            End Try
        End Function

    End Module

End Namespace
