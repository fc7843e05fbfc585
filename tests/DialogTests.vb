Imports Xunit

''' <summary>The 参照 buttons of a login user row open its links; 戻る ends the program.</summary>
Public Class DialogTests

    ''' <summary>
    ''' Two login users of PC 0001 under origin F1. U001 is row 1 of the login grid and U002 row 2,
    ''' which the button choices below rely on.
    ''' </summary>
    Private Shared ReadOnly Users() As String = {
        "INSERT INTO T070MemberFarDic VALUES ('M0000001', '0001', 'F1', '東京', 20000101, 20991231)",
        "INSERT INTO T070MemberLinDic VALUES ('M0000001', '0001', 'U001', 20000101, 20991231, '山田', 'F1', '1', '1', '', '', '', '')",
        "INSERT INTO T070MemberLinDic VALUES ('M0000001', '0001', 'U002', 20000101, 20991231, '佐藤', 'F1', '1', '1', '', '', '', '')"}

    ''' <summary>
    ''' Builds a branch shop link row. The pc and user values pick whose row it is, and toYmd is its
    ''' last valid day; every row starts on 20000101.
    ''' </summary>
    Private Shared Function Shop(ByVal pc As String, ByVal user As String, ByVal shopCd As String, ByVal toYmd As String) As String
        Return $"INSERT INTO T070MemberBchShpLnkageDic VALUES ('M0000001', '{pc}', '{user}', 'C1', '{shopCd}', '支店', 'a', 'b', 'c', 'd', 'e', 20000101, {toYmd})"
    End Function

    ''' <summary>
    ''' Builds a handling place link row for PC 0001. The order goes in last and is the value the
    ''' dialog is expected to sort by.
    ''' </summary>
    Private Shared Function Place(ByVal user As String, ByVal placeUser As String, ByVal order As Integer) As String
        Return "INSERT INTO T070MemberHndlngPlcLnkageDic VALUES ('M0000001', '0001', " &
            $"'{user}', 'M2', '0002', '{placeUser}', '集荷会員', '集荷者', 20000101, 20991231, '', '', '', '', {order})"
    End Function

    <Fact>
    Public Sub FirstButtonListsTheBranchShopLinksOfItsRowsUser()
        ' U002 of PC 0001 has S2, ending today, and S3, ending yesterday. S1 belongs to U001 and
        ' S4 to PC 0002, so only S2 should be listed.
        MakeDatabase(Users.Concat({Shop("0001", "U001", "S1", "20991231"), Shop("0001", "U002", "S2", Today),
                                   Shop("0001", "U002", "S3", Yesterday), Shop("0002", "U002", "S4", "20991231")}).ToArray())
        RunProgram(Sub(frm)
                       Dim copied As DataTable = Nothing
                       ' The first button of row 2, the U002 row, opens the branch shop dialog.
                       ' Row 1 of its grid is copied inside the check, because ReadDialog closes
                       ' the dialog right after it.
                       Dim rows As DataTable = ReadDialog(Of FrmT070MemberBchShpLnkageDic)(RowButtons(frm, 2)(0),
                           Sub(dlg) copied = New MemberDataFunctions(dlg).GetGridMemberBchShpLnkageDicData(1))
                       Assert.Equal({"S2"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("lin_shop_cd")))
                       ' MemberDataFunctions copies a listed row out of the dialog that shows it.
                       Assert.Equal({"C1", "S2", "支店"}, {copied.Rows(0)("lin_shop_cop_cd"), copied.Rows(0)("lin_shop_cd"), copied.Rows(0)("lin_shop_nm")})
                   End Sub)
    End Sub

    <Fact>
    Public Sub SecondButtonListsTheHandlingPlacesOfItsRowsUserInDisplayOrder()
        ' U001 has X1, X2 and X4 with orders 2, 1 and 3; X3 belongs to U002.
        MakeDatabase(Users.Concat({Place("U001", "X1", 2), Place("U001", "X2", 1), Place("U002", "X3", 3), Place("U001", "X4", 3)}).ToArray())
        RunProgram(Sub(frm)
                       Dim copied As DataTable = Nothing
                       ' The second button of row 1, the U001 row, opens the handling place
                       ' dialog.
                       Dim rows As DataTable = ReadDialog(Of FrmT070MemberHndlngPlcLnkageDic)(RowButtons(frm, 1)(1),
                           Sub(dlg) copied = New MemberDataFunctions(dlg).GetGridMemberHndlngPlcLnkageDicData(1))
                       ' Sorted by order this gives X2 (1), X1 (2), X4 (3), and X3 of U002 is left
                       ' out.
                       Assert.Equal({"X2", "X1", "X4"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("syu_login_user_id")))
                       ' Dialog row 1 is the first listed row, X2, so rows count from 1 as they do
                       ' in the grid.
                       Assert.Equal("X2", copied.Rows(0)("syu_login_user_id"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub BackButtonClosesTheScreenAndEndsTheProgram()
        ' An empty database is enough, since only the way out is checked.
        MakeDatabase()
        Dim shown As MemberDataEditForm = Nothing
        RunProgram(Sub(frm) shown = frm)
        ' RunProgram disposes a form that 戻る left open but then rethrows an error, so reaching
        ' this line already means 戻る closed the form. The assertion confirms it is disposed.
        Assert.True(shown.IsDisposed)
    End Sub

End Class
