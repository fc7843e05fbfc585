Imports Xunit

''' <summary>The basic info of today's ledger row, its codes shown by name.</summary>
Public Class BasicInfoTests

    ''' <summary>
    ''' Two ＤＢ種別 rows are given so that the label has to pick the row that matches the ledger's code
    ''' '2', showing DB2, and not just any row of that kind.
    ''' </summary>
    Private Const Codes As String = "INSERT INTO T070CodMst VALUES ('ＤＢ種別', '1', '', 'DB1'), ('ＤＢ種別', '2', '', 'DB2'), " &
        "('動作区分', '2', '', '本番'), ('事故ステータス連携有無区分', '3', '', 'あり'), " &
        "('電話帳ＣＤ利用区分', '4', '', '利用'), ('複数個追加モード区分', '5', '', '有効')"

    ''' <summary>
    ''' Builds the ledger row of member M0000001 on PC 0001. The dates go in unquoted, so SQLite
    ''' stores them as numbers, and its codes 2, 2, 3, 4, 5 are the ones the Codes rows name.
    ''' </summary>
    Private Shared Function Ledger(ByVal fromYmd As String, ByVal toYmd As String) As String
        Return "INSERT INTO T070MemberDic (com_member_id, com_pc_id, apl_stt_ymd, apl_tmt_ymd, db_sbt, env_kbn, " &
            $"acd_status_lbk_xst, tel_dic_use_kbn, mlt_add_mode_kbn) VALUES ('M0000001', '0001', {fromYmd}, {toYmd}, '2', '2', '3', '4', '5')"
    End Function

    <Fact>
    Public Sub ShowsTodaysLedgerRowWithCodeNames()
        ' Yesterday to Tomorrow brackets today, so the ledger row is valid. The terminal row's
        ' quoted dates are both today.
        MakeDatabase(Ledger(Yesterday, Tomorrow), Codes,
                     $"INSERT INTO T060LPMemberTmlIfm VALUES ('M0000001', '0001', '受付端末', '{Today}', '{Today}')")
        RunProgram(Sub(frm)
                       Assert.Equal("M0000001", frm.lblComMemberId.Text)
                       Assert.Equal("0001", frm.lblPcId.Text)
                       Assert.Equal("受付端末", frm.lblPcName.Text)
                       ' Each of the five labels is expected to show the code's name, not the code
                       ' stored in the ledger.
                       Assert.Equal({"DB2", "本番", "あり", "利用", "有効"},
                                    {frm.lblDbKind.Text, frm.lblActionKind.Text, frm.lblJikouStateKind.Text,
                                     frm.lblTelCdKind.Text, frm.lblFukusuModeKind.Text})
                   End Sub)
    End Sub

    <Fact>
    Public Sub KeepsMemberWhoseTerminalRowIsNotValidToday()
        ' A ledger row valid on today alone, with equal from and to dates, is expected to count,
        ' so both bounds include today. The terminal row ended yesterday.
        MakeDatabase(Ledger(Today, Today), Codes,
                     $"INSERT INTO T060LPMemberTmlIfm VALUES ('M0000001', '0001', '旧端末', '20000101', '{Yesterday}')")
        RunProgram(Sub(frm)
                       Assert.Equal("M0000001", frm.lblComMemberId.Text)
                       Assert.Equal("DB2", frm.lblDbKind.Text)
                       ' The member still comes from the ledger, while the PC name, which would
                       ' come from the lapsed terminal row, is expected blank.
                       Assert.Equal("", frm.lblPcName.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClearsEveryFieldWithoutLedgerRowOfToday()
        ' The only ledger row ended yesterday, so no row is valid today.
        MakeDatabase(Ledger("20000101", Yesterday), Codes)
        RunProgram(Sub(frm)
                       ' With no valid ledger row, even the member and PC id labels are expected
                       ' blank.
                       For Each label As Control In {frm.lblComMemberId, frm.lblPcId, frm.lblPcName, frm.lblDbKind,
                                                     frm.lblActionKind, frm.lblJikouStateKind, frm.lblTelCdKind, frm.lblFukusuModeKind}
                           Assert.Equal("", label.Text)
                       Next
                   End Sub)
    End Sub

End Class
