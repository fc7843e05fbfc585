Namespace Utility

    ''' <summary>Helpers shared by every screen.</summary>
    Public Module Core

        ''' <summary>The default for Nothing or DBNull, else the value as text.</summary>
        Public Function ReplaceNullValueAsString(ByVal value As Object, ByVal defaultValue As String) As String
            If value Is Nothing OrElse IsDBNull(value) Then
                Return defaultValue
            End If
            Return value.ToString
        End Function

    End Module

End Namespace
