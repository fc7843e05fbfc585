Imports Byd.Connection

Namespace Entity

    ''' <summary>会員台帳</summary>
    Public Class T070MemberDic
    End Class

    ''' <summary>会員台帳ログインユーザー</summary>
    Public Class T070MemberLinDic
    End Class

    ''' <summary>会員別支店連携辞書</summary>
    Public Class T070MemberBchShpLnkageDic
    End Class

    ''' <summary>会員別集荷場所連携辞書</summary>
    Public Class T070MemberHndlngPlcLnkageDic
    End Class

    ''' <summary>コードマスタ</summary>
    Public Class T070CodMst

        ''' <summary>The codes of one code class (syscode1): code_no, code_nm, code_ryaku_nm.</summary>
        Public Shared Function GetCodeList(ByVal codeName As String) As DataTable
            Dim dt As New DataTable
            ' query starts as Nothing so that Finally can tell whether CreatePreparedQuery
            ' returned an object.
            Dim query As PreparedQuery = Nothing
            Try
                ' The code class goes in as the @syscode1 parameter rather than as text, so its
                ' quotes need no doubling. ORDER BY code_no fixes the order of DropDown's items.
                query = DataAccess.GetInstance.CreatePreparedQuery( _
                    "SELECT code_no, code_nm, code_ryaku_nm FROM T070CodMst WHERE syscode1 = @syscode1 ORDER BY code_no")
                query.AddParameter("@syscode1", codeName)
                query.Fill(dt)
            Finally
                ' If CreatePreparedQuery throws, query is still Nothing and Dispose is skipped,
                ' while the exception still leaves the method.
                If Not query Is Nothing Then
                    query.Dispose()
                End If
            End Try
            ' When no code matches, the table comes back with no rows rather than as Nothing.
            Return dt
        End Function

    End Class

End Namespace
