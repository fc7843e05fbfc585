Imports System.Configuration
Imports System.Runtime.ExceptionServices
Imports Mono.Data.Sqlite

''' <summary>
''' Runs the program as its users start it, on a database that each test makes with its own rows.
''' </summary>
Friend Module Program

    Public ReadOnly Today As String = Now.ToString("yyyyMMdd")
    Public ReadOnly Yesterday As String = Now.AddDays(-1).ToString("yyyyMMdd")
    Public ReadOnly Tomorrow As String = Now.AddDays(1).ToString("yyyyMMdd")

    ''' <summary>Makes the settings' database anew from the shipped schema, then adds the rows.</summary>
    Sub MakeDatabase(ByVal ParamArray inserts() As String)
        Dim file As String = ConfigurationManager.AppSettings("DatabaseFile")
        IO.File.Delete(file)
        Using cn As New SqliteConnection("Data Source=" & file)
            cn.Open()
            Dim schema As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql"))
            Using cmd As New SqliteCommand(schema & String.Join(";" & vbLf, inserts), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Starts the program as My.Application does, runs check on its main form once it shows,
    ''' then leaves through 戻る, and returns when the program has ended.
    ''' </summary>
    Sub RunProgram(ByVal check As Action(Of MemberDataEditForm))
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    timer.Stop()
                    Dim frm As MemberDataEditForm = Application.OpenForms.OfType(Of MemberDataEditForm).Single()
                    Try
                        check(frm)
                    Catch ex As Exception
                        failure = ex
                    End Try
                    frm.btnExit.PerformClick()
                    If Not frm.IsDisposed Then
                        failure = If(failure, New Exception("戻る left the screen open"))
                        frm.Dispose()
                    End If
                End Sub
            timer.Start()
            Call New M21P01V01.My.MyApplication().Run(New String() {})
        End Using
        If failure IsNot Nothing Then
            ExceptionDispatchInfo.Capture(failure).Throw()
        End If
    End Sub

    ''' <summary>
    ''' Clicks a button that opens a dialog, runs check on the dialog if one is given, and gives
    ''' back the rows its grid lists.
    ''' </summary>
    Function ReadDialog(Of T As Form)(ByVal button As Button, Optional ByVal check As Action(Of T) = Nothing) As DataTable
        Dim rows As DataTable = Nothing
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each dlg As T In Application.OpenForms.OfType(Of T).ToList()
                        rows = CType(dlg.Controls.OfType(Of DataGridView).Single().DataSource, DataTable)
                        Try
                            check?.Invoke(dlg)
                        Catch ex As Exception
                            failure = ex
                        End Try
                        dlg.Close()
                    Next
                End Sub
            timer.Start()
            button.PerformClick()
        End Using
        If failure IsNot Nothing Then
            ExceptionDispatchInfo.Capture(failure).Throw()
        End If
        Return rows
    End Function

    ''' <summary>The 参照 buttons hosted on a row of the login users grid, in column order.</summary>
    Function RowButtons(ByVal frm As MemberDataEditForm, ByVal row As Integer) As List(Of Button)
        Return frm.frgGrid2.Controls.OfType(Of Button).Where(Function(b) b.Name = row.ToString).ToList()
    End Function

End Module
