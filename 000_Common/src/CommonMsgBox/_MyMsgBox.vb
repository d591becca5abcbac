Namespace CommonMsgBox

    ''' <summary>
    ''' Thin wrappers over MessageBox.Show that fix the buttons and icon, and return the button
    ''' pressed.
    ''' </summary>
    Public Module _MyMsgBox

        ''' <summary>
        ''' With only an OK button, the result is OK whichever way the box is closed.
        ''' </summary>
        Public Function Exclamational(ByVal message As String, ByVal title As String) As DialogResult
            Return MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Function

        Public Function Informational(ByVal message As String, ByVal title As String) As DialogResult
            Return MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Function

        ''' <summary>
        ''' This box offers Yes and No; callers compare the result with DialogResult.Yes.
        ''' </summary>
        Public Function Questional(ByVal message As String, ByVal title As String) As DialogResult
            Return MessageBox.Show(message, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        End Function

    End Module

End Namespace
