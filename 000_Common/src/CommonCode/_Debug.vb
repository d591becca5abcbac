Namespace CommonCode

    Public Module _Debug

        ''' <summary>
        ''' Writes a trace line to the console the program was started from.
        ''' </summary>
        Public Sub Print_(ByVal text As String)
            Console.WriteLine(text)
        End Sub

    End Module

End Namespace
