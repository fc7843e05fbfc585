Imports Xunit

''' <summary>The freight products and login users grids.</summary>
Public Class GridTests

    ''' <summary>
    ''' Origin F1, 東京, valid throughout; the products and login users refer to it.
    ''' </summary>
    Private Const Origin As String = "INSERT INTO T070MemberFarDic VALUES ('M0000001', '0001', 'F1', '東京', 20000101, 20991231)"

    ''' <summary>
    ''' Builds a freight product under an origin. Its fixed code parts 01, 002, 3 and 4 are what
    ''' biz32 is expected to join, and fromYmd and toYmd bound its validity.
    ''' </summary>
    Private Shared Function Product(ByVal origin As String, ByVal code As String, ByVal fromYmd As String, ByVal toYmd As String) As String
        Return $"INSERT INTO T070MemberFarPdtDic VALUES ('M0000001', '0001', '{origin}', '{code}', '01', '002', '3', '4', {fromYmd}, {toYmd})"
    End Function

    ''' <summary>
    ''' Builds a login user valid throughout. The siten and syu values are its two codes, and its
    ''' name is the id followed by 名.
    ''' </summary>
    Private Shared Function LoginUser(ByVal id As String, ByVal siten As String, ByVal syu As String) As String
        Return $"INSERT INTO T070MemberLinDic VALUES ('M0000001', '0001', '{id}', 20000101, 20991231, '{id}名', 'F1', '{siten}', '{syu}', '', '', '', '')"
    End Function

    <Fact>
    Public Sub FreightGridListsTodaysProductsWithJoinedBiz32()
        ' P1 and P2 are both valid today, and their names come from code master rows of kind
        ' ラベル印字商品コード.
        MakeDatabase(Origin, Product("F1", "P1", Yesterday, Tomorrow), Product("F1", "P2", Yesterday, Tomorrow),
                     "INSERT INTO T070CodMst VALUES ('ラベル印字商品コード', 'P1', '宅配便', ''), ('ラベル印字商品コード', 'P2', 'クール便', '')")
        RunProgram(Sub(frm)
                       ' Rows.Count includes the header row, so 3 means two data rows, and the
                       ' indexer counts data rows from 1.
                       Assert.Equal(3, frm.frgGrid1.Rows.Count)
                       Assert.Equal("東京", frm.frgGrid1(1, "mot_far_nm"))
                       Assert.Equal("宅配便", frm.frgGrid1(1, "kamotsu_sho_name"))
                       Assert.Equal("クール便", frm.frgGrid1(2, "kamotsu_sho_name"))
                       ' biz32 is the product's four code parts joined with hyphens.
                       Assert.Equal("01-002-3-4", frm.frgGrid1(2, "biz32"))
                       ' Grid row 2 is read back as a one-row table whose product code is P2.
                       Assert.Equal("P2", New MemberDataFunctions(frm).GetGridMemberFarPdtData(2).Rows(0)("kamotsu_sho_cd"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub FreightGridLeavesOutProductsNotValidTodayOrWithoutCode()
        ' F1 is valid today only and F2 ended yesterday. Of the products, P2 starts tomorrow, P3
        ' ended yesterday, P4 hangs on the lapsed F2, and P9's code exists only under another
        ' kind, so P1 alone is expected.
        MakeDatabase($"INSERT INTO T070MemberFarDic VALUES ('M0000001', '0001', 'F1', '東京', {Today}, {Today})",
                     $"INSERT INTO T070MemberFarDic VALUES ('M0000001', '0001', 'F2', '大阪', 20000101, {Yesterday})",
                     Product("F1", "P1", Today, Today), Product("F1", "P2", Tomorrow, "20991231"),
                     Product("F1", "P3", "20000101", Yesterday), Product("F2", "P4", Today, Today), Product("F1", "P9", Today, Today),
                     "INSERT INTO T070CodMst VALUES ('ラベル印字商品コード', 'P1', '', ''), ('ラベル印字商品コード', 'P2', '', ''), " &
                     "('ラベル印字商品コード', 'P3', '', ''), ('ラベル印字商品コード', 'P4', '', ''), ('支店連携可否区分', 'P9', '', '')")
        RunProgram(Sub(frm)
                       ' One data row plus the header row.
                       Assert.Equal(2, frm.frgGrid1.Rows.Count)
                       Assert.Equal("P1", frm.frgGrid1(1, "kamotsu_sho_cd"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub LoginGridShowsCodeNamesAndTwoButtonsARow()
        ' U001 has codes 1 and 0 and U002 has 0 and 1, so each row shows a different pair of
        ' names.
        MakeDatabase(Origin, LoginUser("U001", "1", "0"), LoginUser("U002", "0", "1"),
                     "INSERT INTO T070CodMst VALUES ('支店連携可否区分', '0', '', '不可'), ('支店連携可否区分', '1', '', '可'), " &
                     "('出荷先発行可否区分', '0', '', 'しない'), ('出荷先発行可否区分', '1', '', 'する')")
        RunProgram(Sub(frm)
                       ' The base DataGridView rows give each cell's shown text, while the
                       ' C1FlexGrid indexer gives the stored value.
                       Dim cells As DataGridViewRowCollection = CType(frm.frgGrid2, DataGridView).Rows
                       Assert.Equal(3, frm.frgGrid2.Rows.Count)
                       ' The stored value stays the code 1; only the shown text is mapped to a
                       ' name.
                       Assert.Equal("1", frm.frgGrid2(1, "siten_ren_kahi_kbn"))
                       Assert.Equal({"可", "しない", "不可", "する"},
                                    {cells(0).Cells("siten_ren_kahi_kbn").FormattedValue, cells(0).Cells("syu_print_kahi_kbn").FormattedValue,
                                     cells(1).Cells("siten_ren_kahi_kbn").FormattedValue, cells(1).Cells("syu_print_kahi_kbn").FormattedValue})
                       ' Each data row hosts two 参照 buttons over its cells in columns 0 and 1.
                       ' HitTest counts rows and columns from 0, so grid row N is expected at row
                       ' N-1.
                       For row As Integer = 1 To 2
                           Dim buttons As List(Of Button) = RowButtons(frm, row)
                           Assert.Equal({"参照", "参照"}, buttons.Select(Function(b) b.Text))
                           Assert.Equal({$"{row - 1},0", $"{row - 1},1"}, CellsUnder(frm, buttons))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub LoginGridButtonsFollowTheGridWhenItScrolls()
        ' Nine login users are more than the grid shows at once, so row 9 starts out of sight.
        MakeDatabase(Enumerable.Range(1, 9).Select(Function(i) LoginUser("U00" & i, "1", "1")).Concat({Origin}).ToArray())
        RunProgram(Sub(frm)
                       Dim grid As DataGridView = frm.frgGrid2
                       ' The buttons of a row that is scrolled out of view are hidden.
                       Assert.False(RowButtons(frm, 9)(0).Visible)
                       ' Making a cell of row 9 current scrolls it into view, and Refresh repaints
                       ' the grid before the buttons are checked.
                       grid.CurrentCell = grid.Rows(8).Cells("login_user_id")
                       grid.Refresh()
                       ' Row 1 has now scrolled off, so its buttons are hidden.
                       Assert.False(RowButtons(frm, 1)(0).Visible)
                       Assert.True(RowButtons(frm, 9).All(Function(b) b.Visible))
                       ' The buttons have moved over row 9's cells, which HitTest reports as row
                       ' 8.
                       Assert.Equal({"8,0", "8,1"}, CellsUnder(frm, RowButtons(frm, 9)))
                   End Sub)
    End Sub

    ''' <summary>The grid cell (row index, column index) under each button, as the grid lays them out.</summary>
    Private Shared Function CellsUnder(ByVal frm As MemberDataEditForm, ByVal buttons As List(Of Button)) As IEnumerable(Of String)
        ' The buttons are child controls of the grid, so their Left and Top are grid client
        ' coordinates. HitTest one pixel inside the top-left corner finds the cell under each
        ' button.
        Return buttons.Select(Function(b) CType(frm.frgGrid2, DataGridView).HitTest(b.Left + 1, b.Top + 1)) _
                      .Select(Function(hit) $"{hit.RowIndex},{hit.ColumnIndex}")
    End Function

End Class
