' Each class runs one read-only SELECT against a T070 table and returns the rows as a DataTable.
' Every method builds its SQL text in a StringBuilder and filters on member and PC identifiers,
' taken either from SystemContext or from its arguments. It keeps only rows whose apl_stt_ymd to
' apl_tmt_ymd range contains the value from SqlHelper.ConvertSqlDataToLng, runs the text through a
' PreparedQuery from DataAccess.GetInstance, and disposes that query in Finally. Three of the
' methods join further tables to add names, code-master text or terminal details. Nothing is
' shared between calls: each call creates its own builder, query and table.
Imports Byd.Connection
Imports jp.pelrora.LabelPrintClient.Z01I01V01
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility

''' <summary>
''' 04_095_DB操作
''' </summary>
''' <remarks></remarks>
Public Class EntT070MemberBchShpLnkageDic
    Inherits T070MemberBchShpLnkageDic

    ''' <summary>
    ''' Unlike the parameterless methods below, this one takes the member, PC and login user keys
    ''' from the caller. Each key goes through SqlHelper.GetSqlCharForString, and whatever text that
    ''' returns is appended directly after the equals sign, so it becomes part of the SQL. When no
    ''' row matches, the caller gets a table with no rows.
    ''' </summary>
    Public Function GetMemberBchShpLnkageData(ByVal argMemberId As String, _
                                             ByVal argPcId As String, _
                                             ByVal argLoginUserId As String _
                                             ) As DataTable
        Dim dt As New DataTable
        ' Starts as Nothing so the Finally block can tell whether CreatePreparedQuery was ever
        ' reached.
        Dim query As PreparedQuery = Nothing
        Dim sql As New Text.StringBuilder
        Dim StartYmd As String
        Try
            ' The returned text is appended without quotes in both range conditions, so a row is
            ' kept when apl_stt_ymd <= value <= apl_tmt_ymd, with both ends included; with a value
            ' of 150, a row spanning 100 to 150 matches while one spanning 151 to 200 does not.
            StartYmd = SqlHelper.ConvertSqlDataToLng()
            sql.Append(" SELECT                                          ")
            sql.Append(" T070MemberBchShpLnkageDic.lin_shop_cop_cd       ")
            sql.Append(" ,T070MemberBchShpLnkageDic.lin_shop_cd          ")
            sql.Append(" ,T070MemberBchShpLnkageDic.lin_shop_nm")
            sql.Append(" ,T070MemberBchShpLnkageDic.biz32_a              ")
            sql.Append(" ,T070MemberBchShpLnkageDic.biz32_b              ")
            sql.Append(" ,T070MemberBchShpLnkageDic.biz32_c              ")
            sql.Append(" ,T070MemberBchShpLnkageDic.biz32_d              ")
            sql.Append(" ,T070MemberBchShpLnkageDic.biz32_e              ")
            sql.Append(" FROM T070MemberBchShpLnkageDic                                         ")
            ' 1=1 is always true and lets every following condition start with AND, so conditions
            ' can be added, removed or reordered without treating the first one differently.
            sql.Append(" WHERE 1=1                                               ")

            sql.AppendLine(" AND T070MemberBchShpLnkageDic.com_member_id = " & SqlHelper.GetSqlCharForString(argMemberId))
            sql.AppendLine(" AND T070MemberBchShpLnkageDic.com_pc_id = " & SqlHelper.GetSqlCharForString(argPcId))
            sql.AppendLine(" AND T070MemberBchShpLnkageDic.login_user_id = " & SqlHelper.GetSqlCharForString(argLoginUserId))
            sql.Append(" AND T070MemberBchShpLnkageDic.apl_stt_ymd <=" & StartYmd & "")
            sql.Append(" AND T070MemberBchShpLnkageDic.apl_tmt_ymd >=" & StartYmd & "")
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            ' Fill loads the result into dt, the table created at the top; if anything in the Try
            ' block throws, the exception goes back to the caller and no table is returned.
            query.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            ' The query is disposed on success and on failure alike; if the failure came before
            ' CreatePreparedQuery returned, query is still Nothing and disposal is skipped.
            If Not query Is Nothing Then
                query.Dispose()
            End If
        End Try
        Return dt
    End Function
End Class

''' <summary>
''' DB操作
''' </summary>
''' <remarks></remarks>
Public Class EntT070MemberDic
    Inherits T070MemberDic

    ''' <summary>
    ''' 会員のquery
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetMemberData() As DataTable

        '戻り値用
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New Text.StringBuilder
        Dim StartYmd As String

        '取得項目の設定
        Try
            ' Taken inside the Try, so a failure here also passes through the Finally block; it
            ' limits T070MemberDic rows with the same inclusive range test as the other methods.
            StartYmd = SqlHelper.ConvertSqlDataToLng()
            sql.Append(" SELECT                            ")
            ' The tabs and spaces around each column name are only whitespace in the SQL text and
            ' do not affect the result; every column after the first carries its own leading
            ' comma.
            sql.Append(vbTab & "    com_member_id" & vbTab & "      " & vbTab & "      ")
            sql.Append("," & vbTab & "com_pc_id" & vbTab & "      " & vbTab & "      " & vbTab & "  ")
            sql.Append("," & vbTab & "apl_stt_ymd" & vbTab & "      " & vbTab & "      " & vbTab & "  ")
            sql.Append("," & vbTab & "apl_tmt_ymd" & vbTab & "      " & vbTab & "      " & vbTab & "  ")
            sql.Append("," & vbTab & "pc_discrm_cd" & vbTab & "      " & vbTab & "      ")
            sql.Append("," & vbTab & "trd_stop_kbn" & vbTab & "      " & vbTab & "      ")
            sql.Append("," & vbTab & "platform_id" & vbTab & "      " & vbTab & "      " & vbTab & "  ")
            sql.Append("," & vbTab & "db_sbt" & vbTab & "      " & vbTab & "      " & vbTab & "      ")
            sql.Append("," & vbTab & "env_kbn" & vbTab & "      " & vbTab & "      " & vbTab & "      ")
            sql.Append("," & vbTab & "acd_status_lbk_xst" & vbTab & "          ")
            sql.Append("," & vbTab & "tel_dic_use_kbn" & vbTab & "              ")
            sql.Append("," & vbTab & "mlt_add_mode_kbn" & vbTab & "          ")
            sql.Append("," & vbTab & "cst_xst" & vbTab & "                      ")
            sql.Append("," & vbTab & "cst_biko" & vbTab & "                  ")
            sql.Append("," & vbTab & "toroku_ymd" & vbTab & "                  ")
            sql.Append("," & vbTab & "koshin_ymd                    ")
            sql.Append("," & vbTab & "koshin_login_group_id" & vbTab & "      ")
            sql.Append("," & vbTab & "koshin_login_user_id" & vbTab & "      ")
            sql.Append("," & vbTab & "ClientPslCptNme" & vbTab & "      ")
            sql.Append(" FROM T070MemberDic                ")
            ' The join is outer and its date window sits in the ON clause instead of WHERE, so a
            ' member row is still returned when no T060LPMemberTmlIfm row matches or none is
            ' current, with ClientPslCptNme NULL. If several terminal rows match, the member row
            ' appears once per match.
            sql.Append(" LEFT OUTER JOIN  T060LPMemberTmlIfm ")
            sql.Append(" ON (T060LPMemberTmlIfm.LblPrtMemberNum = T070MemberDic.com_member_id ")
            sql.Append(" AND T070MemberDic.com_pc_id = T060LPMemberTmlIfm.ClientPslCptIds  ")

            ' The terminal row's validity is checked against the database's own clock, not against
            ' StartYmd. Both branches render the current date as eight-digit yyyymmdd text, so it
            ' compares with RcdAplSttYmd and RcdAplTmtYmd the same way, and BETWEEN includes both
            ' ends. SQLType 0 takes the Format(now()) form; any other value takes the CONVERT
            ' style 112 form.
            If Configuration.SystemContext.SysInfo.SQLType = 0 Then
                sql.Append(" AND Format(now(), 'yyyymmdd') BETWEEN RcdAplSttYmd AND RcdAplTmtYmd ")
            Else
                sql.Append(" AND CONVERT(varchar(8), GETDATE(), 112) BETWEEN RcdAplSttYmd AND RcdAplTmtYmd ")
            End If
            ' Closes the ON clause opened at the join; the date condition must stay inside it for
            ' the join to remain outer.
            sql.Append(" ) ")

            sql.Append(" WHERE 1=1                         ")

            ' Member and PC come from SystemContext, so the result always concerns the signed-in
            ' member and PC rather than values supplied by a caller.
            sql.Append(" AND com_member_id = " & SqlHelper.GetSqlCharForString(Configuration.SystemContext.ComMemberID))

            sql.Append(" AND com_pc_id = " & SqlHelper.GetSqlCharForString(Configuration.SystemContext.ComPcID))

            sql.Append(" AND T070MemberDic.apl_stt_ymd <=" & StartYmd & "")
            sql.Append(" AND T070MemberDic.apl_tmt_ymd >=" & StartYmd & "")

            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If Not query Is Nothing Then
                query.Dispose()
            End If
        End Try

        Return dt
    End Function

End Class

''' <summary>
''' Reads the current product settings of the signed-in member and PC. Each row is joined to its
''' far_mot_cd name and its code-master name, plus one combined code column.
''' </summary>
Public Class EntT070MemberFarPdtDic

    Public Function GetMemberFarPdtDicData() As DataTable

        '戻り値用
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New Text.StringBuilder
        Dim StartYmd As String

        '取得項目の設定
        Try
            StartYmd = SqlHelper.ConvertSqlDataToLng()
            sql.Append(" SELECT                                                                 ")
            sql.Append(" T070MemberFarPdtDic.com_member_id  as [com_member_id]                  ")
            sql.Append(",T070MemberFarPdtDic.com_pc_id  as [com_pc_id]                          ")
            sql.Append(",T070MemberFarPdtDic.far_mot_cd  as [far_mot_cd]                        ")
            sql.Append(",T070MemberFarDic.mot_far_nm  as [mot_far_nm]                           ")
            sql.Append(",T070MemberFarPdtDic.kamotsu_sho_cd    as [kamotsu_sho_cd]              ")
            sql.Append(",T070CodMst.code_nm as [kamotsu_sho_name]                               ")
            ' biz32 joins four code columns with hyphens, so ent_cod A, bes_cod B, dep001_cod C
            ' and dep002_cod D give A-B-C-D.
            sql.Append(",T070MemberFarPdtDic.ent_cod + '-'                                      ")
            sql.Append("    + T070MemberFarPdtDic.bes_cod + '-'                                 ")
            sql.Append("    + T070MemberFarPdtDic.dep001_cod + '-'                              ")
            sql.Append("    + T070MemberFarPdtDic.dep002_cod   as [biz32]                       ")
            ' The three tables are listed with commas and joined only through WHERE conditions,
            ' which makes this an inner join: a product row is returned only when a matching
            ' T070MemberFarDic row and a matching T070CodMst row both exist.
            sql.Append(" FROM T070MemberFarPdtDic                                               ")
            sql.Append(" ,T070MemberFarDic                                                      ")
            sql.Append(" ,T070CodMst                                                            ")
            sql.Append(" WHERE 1=1                                                              ")
            sql.Append(" AND T070MemberFarPdtDic.com_member_id = " & SqlHelper.GetSqlCharForString(Configuration.SystemContext.ComMemberID))
            sql.Append(" AND T070MemberFarPdtDic.com_pc_id = " & SqlHelper.GetSqlCharForString(Configuration.SystemContext.ComPcID))
            sql.Append(" AND T070MemberFarPdtDic.com_member_id = T070MemberFarDic.com_member_id ")
            sql.Append(" AND T070MemberFarPdtDic.com_pc_id = T070MemberFarDic.com_pc_id         ")
            sql.Append(" AND T070MemberFarPdtDic.far_mot_cd = T070MemberFarDic.far_mot_cd       ")
            ' Both the product row and its T070MemberFarDic row must be valid on StartYmd; a
            ' product whose far_mot_cd entry has expired drops out even if the product row itself
            ' is still current.
            sql.Append(" AND T070MemberFarPdtDic.apl_stt_ymd <=" & StartYmd & "")
            sql.Append(" AND T070MemberFarPdtDic.apl_tmt_ymd >=" & StartYmd & "")
            sql.Append(" AND T070MemberFarDic.apl_stt_ymd <=" & StartYmd & "")
            sql.Append(" AND T070MemberFarDic.apl_tmt_ymd >=" & StartYmd & "")
            ' Only code-master entries whose syscode1 is 'ラベル印字商品コード' are considered, and code_no
            ' is matched to kamotsu_sho_cd to supply kamotsu_sho_name. A product row appears once
            ' per matching code-master entry.
            sql.Append(" AND T070CodMst.syscode1 = 'ラベル印字商品コード'                       ")
            sql.Append(" AND T070CodMst.code_no = T070MemberFarPdtDic.kamotsu_sho_cd            ")
            ' Sorting by member, PC, far_mot_cd and then kamotsu_sho_cd keeps the products of each
            ' far_mot_cd together in the returned table.
            sql.Append("ORDER BY                                                                ")
            sql.Append(" T070MemberFarPdtDic.com_member_id                                      ")
            sql.Append(",T070MemberFarPdtDic.com_pc_id                                          ")
            sql.Append(",T070MemberFarPdtDic.far_mot_cd                                         ")
            sql.Append(",T070MemberFarPdtDic.kamotsu_sho_cd                                     ")
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If Not query Is Nothing Then
                query.Dispose()
            End If
        End Try

        Return dt

    End Function

End Class

Public Class EntT070MemberHndlngPlcLnkageDic
    Inherits T070MemberHndlngPlcLnkageDic

    ''' <summary>
    ''' Returns the current rows for the given member, PC and login user, in ScrLstDspOrdNum order.
    ''' As in GetMemberBchShpLnkageData, the three keys come from the caller and are embedded as the
    ''' text returned by SqlHelper.GetSqlCharForString.
    ''' </summary>
    Public Function GetMemberHndlngPlcLnkageData(ByVal com_member_id As String, _
                                             ByVal com_pc_id As String, _
                                             ByVal login_user_id As String _
                                             ) As DataTable
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New Text.StringBuilder
        Dim StartYmd As String
        Try
            StartYmd = SqlHelper.ConvertSqlDataToLng()
            sql.Append(" SELECT                                                  ")

            sql.Append(vbTab & "    com_member_id" & vbTab & "      ")
            sql.Append("," & vbTab & "com_pc_id" & vbTab & "      ")
            sql.Append("," & vbTab & "login_user_id" & vbTab & "      ")
            sql.Append("," & vbTab & "syu_com_member_id" & vbTab & "      ")
            sql.Append("," & vbTab & "syu_com_pc_id" & vbTab & "      ")
            sql.Append("," & vbTab & "syu_login_user_id" & vbTab & "      ")
            sql.Append("," & vbTab & "syu_com_member_nm" & vbTab & "      ")
            sql.Append("," & vbTab & "syu_login_user_nm" & vbTab & "      ")
            sql.Append("," & vbTab & "apl_stt_ymd" & vbTab & "      ")
            sql.Append("," & vbTab & "apl_tmt_ymd" & vbTab & "      ")
            sql.Append("," & vbTab & "toroku_ymd" & vbTab & "      ")
            sql.Append("," & vbTab & "koshin_ymd" & vbTab & "      ")
            sql.Append("," & vbTab & "koshin_login_group_id" & vbTab & "      ")
            sql.Append("," & vbTab & "koshin_login_user_id" & vbTab & "      ")

            sql.Append(" FROM T070MemberHndlngPlcLnkageDic                                         ")
            sql.Append(" WHERE 1=1                                               ")

            sql.Append(" AND com_member_id = " & SqlHelper.GetSqlCharForString(com_member_id))
            sql.Append(" AND com_pc_id = " & SqlHelper.GetSqlCharForString(com_pc_id))
            sql.Append(" AND login_user_id = " & SqlHelper.GetSqlCharForString(login_user_id))
            sql.Append(" AND T070MemberHndlngPlcLnkageDic.apl_stt_ymd <=" & StartYmd & "")
            sql.Append(" AND T070MemberHndlngPlcLnkageDic.apl_tmt_ymd >=" & StartYmd & "")

            ' ScrLstDspOrdNum is not among the selected columns; the database still sorts by it,
            ' and rows with equal values come back in no guaranteed order.
            sql.Append(" ORDER BY ScrLstDspOrdNum ")
            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)

        Catch ex As Exception
            Throw ex
        Finally
            If Not query Is Nothing Then
                query.Dispose()
            End If
        End Try
        Return dt
    End Function
End Class

''' <summary>
''' DB操作
''' </summary>
''' <remarks></remarks>
Public Class EntT070MemberLinDic
    Inherits T070MemberLinDic

    ''' <summary>
    ''' 会員のquery
    ''' </summary>
    ''' <remarks></remarks>
    Public Function GetMemberLinDicData() As DataTable

        '戻り値用
        Dim dt As New DataTable
        Dim query As PreparedQuery = Nothing
        Dim sql As New Text.StringBuilder
        Dim StartYmd As String

        '取得項目の設定
        sql.Append(" SELECT                                                  ")
        ' '0' is a constant literal, so every returned row starts with '0' in both the 選択 and
        ' update_kbn columns; these columns exist only in the result, not in T070MemberLinDic.
        sql.Append(" '0' as [選択]                                           ")
        sql.Append(",T070MemberLinDic.com_member_id as [com_member_id]             ")
        sql.Append(",T070MemberLinDic.com_pc_id as [com_pc_id]                     ")
        sql.Append(",T070MemberLinDic.login_user_id        ")
        sql.Append(",T070MemberLinDic.apl_stt_ymd    ")
        sql.Append(",T070MemberLinDic.apl_tmt_ymd          ")
        sql.Append(",T070MemberLinDic.login_user_nm           ")
        sql.Append(",T070MemberLinDic.far_mot_cd            ")
        sql.Append(",T070MemberFarDic.mot_far_nm            ")
        sql.Append(",T070MemberLinDic.siten_ren_kahi_kbn          ")
        sql.Append(",T070MemberLinDic.syu_print_kahi_kbn        ")
        sql.Append(",T070MemberLinDic.toroku_ymd        ")
        sql.Append(",T070MemberLinDic.koshin_ymd        ")
        sql.Append(",T070MemberLinDic.koshin_login_group_id        ")
        sql.Append(",T070MemberLinDic.koshin_login_user_id        ")
        sql.Append(",'0' as [update_kbn]             ")

        sql.Append(" FROM T070MemberLinDic                                         ")
        ' Joining T070MemberFarDic supplies mot_far_nm; because the join is inner, a login row
        ' whose far_mot_cd has no current T070MemberFarDic row is left out.
        sql.Append(" ,T070MemberFarDic                                                      ")
        sql.Append(" WHERE 1=1                                               ")

        sql.Append(" AND T070MemberLinDic.com_member_id = " & SqlHelper.GetSqlCharForString(Configuration.SystemContext.ComMemberID))
        sql.Append(" AND T070MemberLinDic.com_pc_id = " & SqlHelper.GetSqlCharForString(Configuration.SystemContext.ComPcID))
        ' The value is fetched midway through building the SQL, before the Try block starts; an
        ' error from it, or from SystemContext above, goes straight to the caller with no query to
        ' dispose.
        StartYmd = SqlHelper.ConvertSqlDataToLng()
        sql.Append(" AND T070MemberLinDic.apl_stt_ymd <=" & StartYmd & "")
        sql.Append(" AND T070MemberLinDic.apl_tmt_ymd >=" & StartYmd & "")
        sql.Append(" AND T070MemberLinDic.com_member_id = T070MemberFarDic.com_member_id ")
        sql.Append(" AND T070MemberLinDic.com_pc_id = T070MemberFarDic.com_pc_id         ")
        sql.Append(" AND T070MemberLinDic.far_mot_cd = T070MemberFarDic.far_mot_cd       ")
        sql.Append(" AND T070MemberFarDic.apl_stt_ymd <=" & StartYmd & "")
        sql.Append(" AND T070MemberFarDic.apl_tmt_ymd >=" & StartYmd & "")

        Try

            query = DataAccess.GetInstance.CreatePreparedQuery(sql.ToString)
            query.Fill(dt)
        Catch ex As Exception
            Throw ex
        Finally
            If Not query Is Nothing Then
                query.Dispose()
            End If
        End Try

        Return dt

    End Function

End Class
