Namespace CommonCode

    ''' <summary>
    ''' Each overload shows a modal error box with OK only and returns nothing.
    ''' </summary>
    Public Module _MsgBox

        ''' <summary>
        ''' The exception's own message is shown below the caller's message; the title is handled by
        ''' the string overload.
        ''' </summary>
        Public Sub ErrorMessage(ByVal ex As Exception, ByVal message As String, Optional ByVal title As String = "")
            ErrorMessage(ex.Message, message, title)
        End Sub

        Public Sub ErrorMessage(ByVal errorText As String, ByVal message As String, Optional ByVal title As String = "")
            ' VB's string = treats Nothing as empty, so a Nothing title also becomes "Error".
            If String.Empty = title Then title = "Error"
            ' The layout is the caller's message, a blank line, then the error text.
            MessageBox.Show(String.Concat(message, vbCrLf, vbCrLf, errorText), title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Sub AddedSuccessfully(ByVal message As String)
            MessageBox.Show(message, "Added Successfully !", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

    End Module

End Namespace
