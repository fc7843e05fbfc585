' Builds in-memory DataTables of text columns for four kinds of member record, and a code-to-name
' lookup for combo boxes read from T070CodMst. For each record kind, an Init method defines the
' columns and the other methods build on it. An Empty method adds a blank row stamped with the
' current SystemContext session values and today's date, either to a new table or to one the
' caller passes in. A GetGrid method copies one row of a C1FlexGrid, by column name, into a new
' one-row table. The constructor used decides which form's grid the two link-dictionary copies can
' read.
Imports Byd
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls
Imports System
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Logic
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity.T041HndlngPlcDic
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports jp.pelrora.LabelPrintClient.Z01I01V01.My.Resources
Imports System.Globalization  '日付
''' <summary>
''' Each constructor stores one form and leaves the other two fields Nothing, so an instance can
''' serve only the grid-copy methods that read the form it was built with. The FarPdt and LinDic
''' copies read their grids through the MemberDataEditForm type name rather than a field, so they
''' work whichever constructor was used.
''' </summary>
Public Class MemberDataFunctions
    Private frm42010_ As MemberDataEditForm
    ''' <summary>
    ''' Read only by GetGridMemberBchShpLnkageDicData, and set only by the
    ''' FrmT070MemberBchShpLnkageDic constructor.
    ''' </summary>
    Private frmMBSLD As FrmT070MemberBchShpLnkageDic
    ''' <summary>
    ''' Read only by GetGridMemberHndlngPlcLnkageDicData, and set only by the
    ''' FrmT070MemberHndlngPlcLnkageDic constructor.
    ''' </summary>
    Private frmMHPLD As FrmT070MemberHndlngPlcLnkageDic
    Sub New(ByVal argfrm As MemberDataEditForm)
        frm42010_ = argfrm
    End Sub
    Sub New(ByVal argfrm As FrmT070MemberBchShpLnkageDic)
        frmMBSLD = argfrm
    End Sub
    Sub New(ByVal argfrm As FrmT070MemberHndlngPlcLnkageDic)
        frmMHPLD = argfrm
    End Sub
    ''' <summary>
    ''' コンボボックスに表示する内容をハッシュテーブルに格納する
    ''' </summary>
    ''' <param name="codeNM">コード名</param>
    ''' <returns>ハッシュテーブル</returns>
    Public Function GetComboHash(ByVal codeNM As String) As Hashtable
        ' Each code-list row becomes one entry: the trimmed code_no is the key and code_ryaku_nm
        ' is the value, with String.Empty passed as the fallback for both reads. An empty code
        ' list gives an empty Hashtable rather than an error.
        Dim dt As DataTable
        Dim codh As New Hashtable
        Dim i As Integer

        dt = T070CodMst.GetCodeList(codeNM)

        For i = 0 To dt.Rows.Count - 1
            ' Keys are trimmed but values are not. Hashtable.Add throws ArgumentException on a
            ' repeated key, so codes such as "01" and "01 " both become "01", and the second one
            ' stops the whole build.
            codh.Add(ReplaceNullValueAsString(dt.Rows(i).Item("code_no"), String.Empty).Trim _
            , ReplaceNullValueAsString(dt.Rows(i).Item("code_ryaku_nm"), String.Empty))
        Next

        Return codh
    End Function
    Public Function EmptyMemberFarPdtDataRow() As DataTable
        ' Creates a fresh table through InitMemberFarPdtDataTable and adds exactly one row. Every
        ' code and apl_ date column is set to an empty string. The member, PC and updater group
        ' and user ids are read from SystemContext at call time.
        Dim dt As DataTable
        Dim dr As DataRow
        Dim strDateNow As String
        ' Formatted once, so toroku_ymd and koshin_ymd on a new row always hold the same text. The
        ' "/" in a custom pattern is the current culture's date separator, so the stored text
        ' follows the machine's culture.
        strDateNow = Now.ToString("yyyy/MM/dd")
        dt = InitMemberFarPdtDataTable()

        dr = dt.NewRow()
        dr.Item("com_member_id") = SystemContext.ComMemberID
        dr.Item("com_pc_id") = SystemContext.ComPcID
        dr.Item("far_mot_cd") = ""
        dr.Item("psl_cla_cod") = ""
        dr.Item("kamotsu_sho_cd") = ""
        dr.Item("apl_stt_ymd") = ""
        dr.Item("apl_tmt_ymd") = ""
        dr.Item("ent_cod") = ""
        dr.Item("bes_cod") = ""
        dr.Item("dep001_cod") = ""
        dr.Item("dep002_cod") = ""
        dr.Item("mot_cla") = ""
        dr.Item("cor_cod") = ""
        dr.Item("obs_cod") = ""
        dr.Item("toroku_ymd") = strDateNow
        dr.Item("koshin_login_group_id") = SystemContext.LoginGroupID
        dr.Item("koshin_login_user_id") = SystemContext.LoginUserID
        dr.Item("koshin_ymd") = strDateNow
        ' NewRow only shapes a row from the table's columns; Rows.Add attaches it, and without it
        ' the returned table would have no rows.
        dt.Rows.Add(dr)
        Return dt
    End Function

    Public Function EmptyMemberFarPdtDataRow(ByVal dt As DataTable) As DataTable
        ' Writes the same defaults as the overload above, but appends them to the caller's table
        ' and returns that same table. Each call adds one more blank row. The table needs every
        ' column named here, or DataRow.Item throws ArgumentException for the missing name.
        Dim dr As DataRow
        Dim strDateNow As String
        strDateNow = Now.ToString("yyyy/MM/dd")

        dr = dt.NewRow()
        dr.Item("com_member_id") = SystemContext.ComMemberID
        dr.Item("com_pc_id") = SystemContext.ComPcID
        dr.Item("far_mot_cd") = ""
        dr.Item("psl_cla_cod") = ""
        dr.Item("kamotsu_sho_cd") = ""
        dr.Item("apl_stt_ymd") = ""
        dr.Item("apl_tmt_ymd") = ""
        dr.Item("ent_cod") = ""
        dr.Item("bes_cod") = ""
        dr.Item("dep001_cod") = ""
        dr.Item("dep002_cod") = ""
        dr.Item("mot_cla") = ""
        dr.Item("cor_cod") = ""
        dr.Item("obs_cod") = ""
        dr.Item("toroku_ymd") = strDateNow
        dr.Item("koshin_login_group_id") = SystemContext.LoginGroupID
        dr.Item("koshin_login_user_id") = SystemContext.LoginUserID
        dr.Item("koshin_ymd") = strDateNow
        dt.Rows.Add(dr)
        Return dt
    End Function

    Public Function InitMemberFarPdtDataTable() As DataTable
        ' Columns are added by name only, so all of them are String columns and dates are held as
        ' text. Both EmptyMemberFarPdtDataRow overloads and GetGridMemberFarPdtData address these
        ' columns by string, so renaming one here means changing those methods too.
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("com_member_id")
        dt.Columns.Add("com_pc_id")
        dt.Columns.Add("far_mot_cd")
        dt.Columns.Add("psl_cla_cod")
        dt.Columns.Add("kamotsu_sho_cd")
        dt.Columns.Add("apl_stt_ymd")
        dt.Columns.Add("apl_tmt_ymd")
        dt.Columns.Add("ent_cod")
        dt.Columns.Add("bes_cod")
        dt.Columns.Add("dep001_cod")
        dt.Columns.Add("dep002_cod")
        dt.Columns.Add("mot_cla")
        dt.Columns.Add("cor_cod")
        dt.Columns.Add("obs_cod")
        dt.Columns.Add("toroku_ymd")
        dt.Columns.Add("koshin_ymd")
        dt.Columns.Add("koshin_login_group_id")
        dt.Columns.Add("koshin_login_user_id")

        Return dt
    End Function

    Public Function GetGridMemberFarPdtData(ByVal iRow As Integer) As DataTable
        ' Copies grid row iRow of MemberDataEditForm.frgGrid1, cell by cell by column name, into a
        ' new one-row table shaped by InitMemberFarPdtDataTable. The grid must have a column for
        ' each name read here. The existing stamps are copied unchanged, so the row keeps the
        ' grid's registration and update dates rather than today's.
        Dim dt As DataTable
        Dim dr As DataRow
        dt = InitMemberFarPdtDataTable()
        dr = dt.NewRow()
        With MemberDataEditForm.frgGrid1
            dr.Item("com_member_id") = .Item(iRow, "com_member_id")
            dr.Item("com_pc_id") = .Item(iRow, "com_pc_id")
            dr.Item("far_mot_cd") = .Item(iRow, "far_mot_cd")
            dr.Item("psl_cla_cod") = .Item(iRow, "psl_cla_cod")
            dr.Item("kamotsu_sho_cd") = .Item(iRow, "kamotsu_sho_cd")
            dr.Item("apl_stt_ymd") = .Item(iRow, "apl_stt_ymd")
            dr.Item("apl_tmt_ymd") = .Item(iRow, "apl_tmt_ymd")
            dr.Item("ent_cod") = .Item(iRow, "ent_cod")
            dr.Item("bes_cod") = .Item(iRow, "bes_cod")
            dr.Item("dep001_cod") = .Item(iRow, "dep001_cod")
            dr.Item("dep002_cod") = .Item(iRow, "dep002_cod")
            dr.Item("mot_cla") = .Item(iRow, "mot_cla")
            dr.Item("cor_cod") = .Item(iRow, "cor_cod")
            dr.Item("toroku_ymd") = .Item(iRow, "toroku_ymd")
            dr.Item("obs_cod") = .Item(iRow, "obs_cod")
            dr.Item("koshin_ymd") = .Item(iRow, "koshin_ymd")
            dr.Item("koshin_login_group_id") = .Item(iRow, "koshin_login_group_id")
            dr.Item("koshin_login_user_id") = .Item(iRow, "koshin_login_user_id")
        End With
        dt.Rows.Add(dr)
        Return dt
    End Function
#Region "共通データ作成"
    ''--LT企業会員別ユーザ別迂回局設定情報(企業間連携辞書)
    Public Function EmptyMemberLinDicDataRow() As DataTable
        ' Uses the same pattern as the FarPdt blank row. login_user_id, login_user_nm, far_mot_cd,
        ' both apl_ dates and the three _kbn columns start empty. The ids and both dates are
        ' stamped from SystemContext and the current date.
        Dim dt As DataTable
        Dim dr As DataRow
        Dim strDateNow As String
        strDateNow = Now.ToString("yyyy/MM/dd")
        dt = InitMemberLinDicDataTable()

        dr = dt.NewRow()
        dr.Item("com_member_id") = SystemContext.ComMemberID
        dr.Item("com_pc_id") = SystemContext.ComPcID
        dr.Item("login_user_id") = ""
        dr.Item("apl_stt_ymd") = ""
        dr.Item("apl_tmt_ymd") = ""
        dr.Item("login_user_nm") = ""
        dr.Item("far_mot_cd") = ""
        dr.Item("siten_ren_kahi_kbn") = ""
        dr.Item("syu_print_kahi_kbn") = ""
        dr.Item("syu_print_numbering_kbn") = ""
        dr.Item("toroku_ymd") = strDateNow
        dr.Item("koshin_login_group_id") = SystemContext.LoginGroupID
        dr.Item("koshin_login_user_id") = SystemContext.LoginUserID
        dr.Item("koshin_ymd") = strDateNow
        dt.Rows.Add(dr)
        Return dt
    End Function

    Public Function EmptyMemberLinDicDataRow(ByVal dt As DataTable) As DataTable
        Dim dr As DataRow
        Dim strDateNow As String
        strDateNow = Now.ToString("yyyy/MM/dd")

        ' Appends the blank row to the caller's table and returns it. Any column named here that
        ' the table lacks makes DataRow.Item throw, so the table should come from
        ' InitMemberLinDicDataTable.
        dr = dt.NewRow()
        dr.Item("com_member_id") = SystemContext.ComMemberID
        dr.Item("com_pc_id") = SystemContext.ComPcID
        dr.Item("login_user_id") = ""
        dr.Item("apl_stt_ymd") = ""
        dr.Item("apl_tmt_ymd") = ""
        dr.Item("login_user_nm") = ""
        dr.Item("far_mot_cd") = ""
        dr.Item("siten_ren_kahi_kbn") = ""
        dr.Item("syu_print_kahi_kbn") = ""
        dr.Item("syu_print_numbering_kbn") = ""
        dr.Item("toroku_ymd") = strDateNow
        dr.Item("koshin_login_group_id") = SystemContext.LoginGroupID
        dr.Item("koshin_login_user_id") = SystemContext.LoginUserID
        dr.Item("koshin_ymd") = strDateNow
        dt.Rows.Add(dr)
        Return dt
    End Function

    Public Function InitMemberLinDicDataTable() As DataTable
        ' These names must match those written by both EmptyMemberLinDicDataRow overloads and read
        ' by GetGridMemberLinDicData, since every access is by string.
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("com_member_id")
        dt.Columns.Add("com_pc_id")
        dt.Columns.Add("login_user_id")
        dt.Columns.Add("apl_stt_ymd")
        dt.Columns.Add("apl_tmt_ymd")
        dt.Columns.Add("login_user_nm")
        dt.Columns.Add("far_mot_cd")
        dt.Columns.Add("siten_ren_kahi_kbn")
        dt.Columns.Add("syu_print_kahi_kbn")
        dt.Columns.Add("syu_print_numbering_kbn")
        dt.Columns.Add("toroku_ymd")
        dt.Columns.Add("koshin_ymd")
        dt.Columns.Add("koshin_login_group_id")
        dt.Columns.Add("koshin_login_user_id")

        Return dt
    End Function

    Public Function GetGridMemberLinDicData(ByVal iRow As Integer) As DataTable
        ' Reads frgGrid2 through the MemberDataEditForm type name, as the FarPdt copy reads
        ' frgGrid1, and copies all fourteen columns of row iRow into a new one-row table.
        Dim dt As DataTable
        Dim dr As DataRow
        dt = InitMemberLinDicDataTable()
        dr = dt.NewRow()
        With MemberDataEditForm.frgGrid2
            dr.Item("com_member_id") = .Item(iRow, "com_member_id")
            dr.Item("com_pc_id") = .Item(iRow, "com_pc_id")
            dr.Item("login_user_id") = .Item(iRow, "login_user_id")
            dr.Item("apl_stt_ymd") = .Item(iRow, "apl_stt_ymd")
            dr.Item("apl_tmt_ymd") = .Item(iRow, "apl_tmt_ymd")
            dr.Item("login_user_nm") = .Item(iRow, "login_user_nm")
            dr.Item("far_mot_cd") = .Item(iRow, "far_mot_cd")
            dr.Item("siten_ren_kahi_kbn") = .Item(iRow, "siten_ren_kahi_kbn")
            dr.Item("syu_print_kahi_kbn") = .Item(iRow, "syu_print_kahi_kbn")
            dr.Item("syu_print_numbering_kbn") = .Item(iRow, "syu_print_numbering_kbn")
            dr.Item("toroku_ymd") = .Item(iRow, "toroku_ymd")
            dr.Item("koshin_ymd") = .Item(iRow, "koshin_ymd")
            dr.Item("koshin_login_group_id") = .Item(iRow, "koshin_login_group_id")
            dr.Item("koshin_login_user_id") = .Item(iRow, "koshin_login_user_id")
        End With
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''--LT企業会員別集荷場所連携辞書
    Public Function EmptyMemberHndlngPlcLnkageDicDataRow() As DataTable
        ' Blank row for the handling-place link table. login_user_id, the three syu_ identifiers
        ' and both apl_ dates start empty. The owning member and PC, the updater and both dates
        ' come from SystemContext and the current date.
        Dim dt As DataTable
        Dim dr As DataRow
        Dim strDateNow As String
        strDateNow = Now.ToString("yyyy/MM/dd")
        dt = InitMemberHndlngPlcLnkageDicDataTable()

        dr = dt.NewRow()
        dr.Item("com_member_id") = SystemContext.ComMemberID
        dr.Item("com_pc_id") = SystemContext.ComPcID
        dr.Item("login_user_id") = ""
        dr.Item("syu_com_member_id") = ""
        dr.Item("syu_com_pc_id") = ""
        dr.Item("syu_login_user_id") = ""
        dr.Item("apl_stt_ymd") = ""
        dr.Item("apl_tmt_ymd") = ""
        dr.Item("toroku_ymd") = strDateNow
        dr.Item("koshin_login_group_id") = SystemContext.LoginGroupID
        dr.Item("koshin_login_user_id") = SystemContext.LoginUserID
        dr.Item("koshin_ymd") = strDateNow
        dt.Rows.Add(dr)
        Return dt
    End Function

    Public Function EmptyMemberHndlngPlcLnkageDicDataRow(ByVal dt As DataTable) As DataTable
        Dim dr As DataRow
        Dim strDateNow As String
        strDateNow = Now.ToString("yyyy/MM/dd")

        ' Appends to the caller's table and returns that same table. The table needs the column
        ' names from InitMemberHndlngPlcLnkageDicDataTable.
        dr = dt.NewRow()
        dr.Item("com_member_id") = SystemContext.ComMemberID
        dr.Item("com_pc_id") = SystemContext.ComPcID
        dr.Item("login_user_id") = ""
        dr.Item("syu_com_member_id") = ""
        dr.Item("syu_com_pc_id") = ""
        dr.Item("syu_login_user_id") = ""
        dr.Item("apl_stt_ymd") = ""
        dr.Item("apl_tmt_ymd") = ""
        dr.Item("toroku_ymd") = strDateNow
        dr.Item("koshin_login_group_id") = SystemContext.LoginGroupID
        dr.Item("koshin_login_user_id") = SystemContext.LoginUserID
        dr.Item("koshin_ymd") = strDateNow
        dt.Rows.Add(dr)
        Return dt
    End Function

    Public Function InitMemberHndlngPlcLnkageDicDataTable() As DataTable
        ' Defines twelve String columns. GetGridMemberHndlngPlcLnkageDicData builds its copy on
        ' this table, so the names here and the names it reads must stay the same.
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("com_member_id")
        dt.Columns.Add("com_pc_id")
        dt.Columns.Add("login_user_id")
        dt.Columns.Add("syu_com_member_id")
        dt.Columns.Add("syu_com_pc_id")
        dt.Columns.Add("syu_login_user_id")
        dt.Columns.Add("apl_stt_ymd")
        dt.Columns.Add("apl_tmt_ymd")
        dt.Columns.Add("toroku_ymd")
        dt.Columns.Add("koshin_ymd")
        dt.Columns.Add("koshin_login_group_id")
        dt.Columns.Add("koshin_login_user_id")

        Return dt
    End Function

    Public Function GetGridMemberBchShpLnkageDicData(ByVal iRow As Integer) As DataTable
        ' Works only on an instance built with the FrmT070MemberBchShpLnkageDic constructor;
        ' otherwise frmMBSLD is Nothing and the With block throws NullReferenceException. Copies
        ' every column of grid row iRow, including the five biz32 codes and the saki_ address,
        ' name and phone cells, into a new one-row table shaped by
        ' InitMemberBchShpLnkageDicDataTable.
        Dim dt As DataTable
        Dim dr As DataRow
        dt = InitMemberBchShpLnkageDicDataTable()
        dr = dt.NewRow()
        With frmMBSLD.frgGrid
            dr.Item("com_member_id") = .Item(iRow, "com_member_id")
            dr.Item("com_pc_id") = .Item(iRow, "com_pc_id")
            dr.Item("login_user_id") = .Item(iRow, "login_user_id")
            dr.Item("lin_shop_cop_cd") = .Item(iRow, "lin_shop_cop_cd")
            dr.Item("lin_shop_cd") = .Item(iRow, "lin_shop_cd")
            dr.Item("apl_stt_ymd") = .Item(iRow, "apl_stt_ymd")
            dr.Item("apl_tmt_ymd") = .Item(iRow, "apl_tmt_ymd")
            dr.Item("lin_shop_print_xst") = .Item(iRow, "lin_shop_print_xst")
            dr.Item("lin_shop_nm") = .Item(iRow, "lin_shop_nm")
            dr.Item("biz32_a") = .Item(iRow, "biz32_a")
            dr.Item("biz32_b") = .Item(iRow, "biz32_b")
            dr.Item("biz32_c") = .Item(iRow, "biz32_c")
            dr.Item("biz32_d") = .Item(iRow, "biz32_d")
            dr.Item("biz32_e") = .Item(iRow, "biz32_e")
            dr.Item("saki_zip") = .Item(iRow, "saki_zip")

            dr.Item("saki_adr1") = .Item(iRow, "saki_adr1")
            dr.Item("saki_adr2") = .Item(iRow, "saki_adr2")
            dr.Item("saki_adr3") = .Item(iRow, "saki_adr3")

            dr.Item("saki_nm1") = .Item(iRow, "saki_nm1")
            dr.Item("saki_nm2") = .Item(iRow, "saki_nm2")

            dr.Item("saki_keisho_kbn") = .Item(iRow, "saki_keisho_kbn")
            dr.Item("saki_tel") = .Item(iRow, "saki_tel")
            dr.Item("toroku_ymd") = .Item(iRow, "toroku_ymd")
            dr.Item("koshin_ymd") = .Item(iRow, "koshin_ymd")
            dr.Item("koshin_login_group_id") = .Item(iRow, "koshin_login_group_id")
            dr.Item("koshin_login_user_id") = .Item(iRow, "koshin_login_user_id")
        End With
        dt.Rows.Add(dr)
        Return dt
    End Function


    ''' <summary>
    ''' Unlike the other Empty methods, this row fills only the five linkage code columns and
    ''' stamps no member, PC, user or date.
    ''' </summary>
    Public Function EmptyMemberBchShpLnkageDicDataRow() As DataTable
        Dim dt As DataTable
        Dim dr As DataRow
        dt = InitMemberBchShpLnkageDicDataTable()

        dr = dt.NewRow()
        dr.Item("lin_shop_cop_cd") = ""
        dr.Item("lin_shop_cd") = ""
        dr.Item("biz32_a") = ""
        dr.Item("biz32_b") = ""
        dr.Item("biz32_c") = ""

        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>
    ''' The caller's table needs the five linkage code columns from
    ''' InitMemberBchShpLnkageDicDataTable. Extra columns in that table are left DBNull in the new
    ''' row.
    ''' </summary>
    Public Function EmptyMemberBchShpLnkageDicDataRow(ByVal dt As DataTable) As DataTable
        Dim dr As DataRow

        dr = dt.NewRow()
        dr.Item("lin_shop_cop_cd") = ""
        dr.Item("lin_shop_cd") = ""
        dr.Item("biz32_a") = ""
        dr.Item("biz32_b") = ""
        dr.Item("biz32_c") = ""

        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>
    ''' Defines the String columns of a branch-shop link row, as GetGridMemberBchShpLnkageDicData
    ''' copies it from the grid.
    ''' </summary>
    Public Function InitMemberBchShpLnkageDicDataTable() As DataTable
        Dim dt As DataTable = New DataTable
        ' lin_shop_cop_cd, lin_shop_cd and the biz32 columns sit among the shared names. Because
        ' of this, a shared column such as apl_stt_ymd has a different index here (5) than in the
        ' LinDic table (3). Code that reads these tables by position must not assume the layouts
        ' line up.
        dt.Columns.Add("com_member_id")
        dt.Columns.Add("com_pc_id")
        dt.Columns.Add("login_user_id")
        dt.Columns.Add("lin_shop_cop_cd")
        dt.Columns.Add("lin_shop_cd")
        dt.Columns.Add("apl_stt_ymd")
        dt.Columns.Add("apl_tmt_ymd")
        dt.Columns.Add("lin_shop_print_xst")
        dt.Columns.Add("lin_shop_nm")
        dt.Columns.Add("biz32_a")
        dt.Columns.Add("biz32_b")
        dt.Columns.Add("biz32_c")
        dt.Columns.Add("biz32_d")
        dt.Columns.Add("biz32_e")
        dt.Columns.Add("saki_zip")
        dt.Columns.Add("saki_adr1")
        dt.Columns.Add("saki_adr2")
        dt.Columns.Add("saki_adr3")
        dt.Columns.Add("saki_nm1")
        dt.Columns.Add("saki_nm2")
        dt.Columns.Add("saki_keisho_kbn")
        dt.Columns.Add("saki_tel")
        dt.Columns.Add("toroku_ymd")
        dt.Columns.Add("koshin_ymd")
        dt.Columns.Add("koshin_login_group_id")
        dt.Columns.Add("koshin_login_user_id")

        Return dt
    End Function

    Public Function GetGridMemberHndlngPlcLnkageDicData(ByVal iRow As Integer) As DataTable
        ' Works only on an instance built with the FrmT070MemberHndlngPlcLnkageDic constructor,
        ' because frmMHPLD is otherwise Nothing. Copies the twelve columns of row iRow from that
        ' form's frgGrid into a new one-row table.
        Dim dt As DataTable
        Dim dr As DataRow
        dt = InitMemberHndlngPlcLnkageDicDataTable()
        dr = dt.NewRow()
        With frmMHPLD.frgGrid
            dr.Item("com_member_id") = .Item(iRow, "com_member_id")
            dr.Item("com_pc_id") = .Item(iRow, "com_pc_id")
            dr.Item("login_user_id") = .Item(iRow, "login_user_id")
            dr.Item("syu_com_member_id") = .Item(iRow, "syu_com_member_id")
            dr.Item("syu_com_pc_id") = .Item(iRow, "syu_com_pc_id")
            dr.Item("syu_login_user_id") = .Item(iRow, "syu_login_user_id")
            dr.Item("apl_stt_ymd") = .Item(iRow, "apl_stt_ymd")
            dr.Item("apl_tmt_ymd") = .Item(iRow, "apl_tmt_ymd")
            dr.Item("toroku_ymd") = .Item(iRow, "toroku_ymd")
            dr.Item("koshin_ymd") = .Item(iRow, "koshin_ymd")
            dr.Item("koshin_login_group_id") = .Item(iRow, "koshin_login_group_id")
            dr.Item("koshin_login_user_id") = .Item(iRow, "koshin_login_user_id")

        End With
        dt.Rows.Add(dr)
        Return dt
    End Function

#End Region
End Class
