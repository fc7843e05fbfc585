Namespace Utility

    ''' <summary>Pieces of SQL text.</summary>
    Public Class SqlHelper

        ''' <summary>Today as the number yyyymmdd, as the ledgers store their dates.</summary>
        Public Shared Function ConvertSqlDataToLng() As Long
            Return CLng(Now.ToString("yyyyMMdd"))
        End Function

        ''' <summary>The text as a quoted SQL string literal, its quotes doubled.</summary>
        Public Shared Function GetSqlCharForString(ByVal value As String) As String
            Return "'" & Replace(value, "'", "''") & "'"
        End Function

    End Class

End Namespace
