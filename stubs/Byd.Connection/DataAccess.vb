' Stand-in for the Byd.Connection data-access library, which no package registry serves, and for
' the Access database behind it: it runs the program's SQL on a SQLite file through Mono's
' Mono.Data.Sqlite. The file is the appSettings value "DatabaseFile". The Access forms the SQL
' uses that SQLite lacks are rewritten: + joins text, now() and Format(date, 'yyyymmdd').
Imports System.Configuration
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class DataAccess
    Private Shared ReadOnly s_Instance As New DataAccess

    Public Shared Function GetInstance() As DataAccess
        Return s_Instance
    End Function

    Public Function CreatePreparedQuery(ByVal sql As String) As PreparedQuery
        ' A + outside the quoted literals is Access's text join.
        sql = Regex.Replace(sql, "'[^']*'|\+", Function(m) If(m.Value = "+", "||", m.Value))
        sql = Regex.Replace(sql, "\bnow\(\)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "\bFormat\((.+?),\s*'yyyymmdd'\)", "strftime('%Y%m%d', $1)", RegexOptions.IgnoreCase)
        Return New PreparedQuery(sql)
    End Function
End Class

Public Class PreparedQuery
    Implements IDisposable

    Private ReadOnly m_Connection As SqliteConnection
    Private ReadOnly m_Command As SqliteCommand

    Friend Sub New(ByVal sql As String)
        m_Connection = New SqliteConnection("Data Source=" & ConfigurationManager.AppSettings("DatabaseFile"))
        m_Connection.Open()
        m_Command = New SqliteCommand(sql, m_Connection)
    End Sub

    ''' <summary>Gives the value of a named parameter (@name) of the SQL.</summary>
    Public Sub AddParameter(ByVal name As String, ByVal value As Object)
        m_Command.Parameters.AddWithValue(name, value)
    End Sub

    Public Sub Fill(ByVal dt As DataTable)
        Using adapter As New SqliteDataAdapter(m_Command)
            adapter.Fill(dt)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Command.Dispose()
        m_Connection.Dispose()
    End Sub
End Class
