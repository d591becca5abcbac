Namespace CommonCode

    Public Module _Convert

        ''' <summary>
        ''' The default value stands in for Nothing and for a database NULL.
        ''' </summary>
        Public Function Null2DefaultValue(ByVal value As Object, ByVal defaultValue As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
            Return value
        End Function

    End Module

End Namespace
