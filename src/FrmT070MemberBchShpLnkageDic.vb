Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

''' <summary>
''' 会員別支店連携辞書: lists the branch-shop links of today of one member, PC and login user.
''' </summary>
Public Class FrmT070MemberBchShpLnkageDic
    Inherits Z01I01V01.Forms.BaseSubForm

    Friend WithEvents frgGrid As New FlexGridEx With {.Dock = DockStyle.Fill}

    Private ReadOnly m_MemberId As String
    Private ReadOnly m_PcId As String
    Private ReadOnly m_LoginUserId As String

    Public Sub New(ByVal argMemberId As String, ByVal argPcId As String, ByVal argLoginUserId As String)
        m_MemberId = argMemberId
        m_PcId = argPcId
        m_LoginUserId = argLoginUserId
        Me.Text = "会員別支店連携辞書"
        Me.ClientSize = New System.Drawing.Size(800, 300)
        ' The query's columns are listed; the rest of a link row, which MemberDataFunctions copies
        ' out of this grid, stays hidden.
        frgGrid.AutoGenerateColumns = False
        frgGrid.ColumnInfo = "lin_shop_cop_cd,lin_shop_cop_cd,100|lin_shop_cd,lin_shop_cd,100|lin_shop_nm,lin_shop_nm,100|" &
            "biz32_a,biz32_a,100|biz32_b,biz32_b,100|biz32_c,biz32_c,100|biz32_d,biz32_d,100|biz32_e,biz32_e,100|" &
            "com_member_id,,0|com_pc_id,,0|login_user_id,,0|apl_stt_ymd,,0|apl_tmt_ymd,,0|lin_shop_print_xst,,0|" &
            "saki_zip,,0|saki_adr1,,0|saki_adr2,,0|saki_adr3,,0|saki_nm1,,0|saki_nm2,,0|saki_keisho_kbn,,0|saki_tel,,0|" &
            "toroku_ymd,,0|koshin_ymd,,0|koshin_login_group_id,,0|koshin_login_user_id,,0"
        Me.Controls.Add(frgGrid)
    End Sub

    Protected Overrides Sub InitializeForm()
        MyBase.InitializeForm()
        frgGrid.DataSource = New EntT070MemberBchShpLnkageDic().GetMemberBchShpLnkageData(m_MemberId, m_PcId, m_LoginUserId)
    End Sub

End Class
