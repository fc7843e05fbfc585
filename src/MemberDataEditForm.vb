' Shows the signed-in member's settings as labels, together with two grids: frgGrid1 lists product
' settings and frgGrid2 lists login rows. Each login row carries two hosted buttons that open
' linkage dialogs for that row. The constructor creates the service and function helpers,
' Initialize registers controls and fills the header labels from SystemContext, and InitializeForm
' loads dropdown items before filling the three data areas through the service. Each button
' carries its grid row number in Name, which the click handlers read back, and the grid's Paint
' handler keeps the buttons positioned over their cells.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility.Core
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Forms
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Utility.Component
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls
Imports System.Windows.Forms
Imports System.Collections


Public Class MemberDataEditForm
    Inherits Z01I01V01.Forms.BaseSubForm


#Region " 定数定義 "

    ''' <summary>画面ID</summary>
    Public Const FORM_ID As String = "420107M21P01V01"
    ''' <summary>画面名称</summary>
    Public Const FORM_NM As String = "会員データ編集"

#End Region

#Region " フィールド "

    Private frm As MemberDataEditForm = Nothing
    ''' <summary>
    ''' Created in the constructor, and service again in Initialize; service supplies the member,
    ''' product and login tables, and fnc supplies the code-to-text maps used by frgGrid2's columns.
    ''' </summary>
    Private service As MemberDataService = Nothing
    Private fnc As MemberDataFunctions = Nothing

#End Region

#Region " オーバーライドメソッド "

    ''' <summary>
    ''' Override Method Initialize
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub Initialize()

        MyBase.Initialize()

        '画面情報、ロジックの初期化
        service = New MemberDataService(frm)
        m_Controls.Add(drpDbKind)
        m_Controls.Add(drpActionKind)
        m_Controls.Add(drpJikouStateKind)
        m_Controls.Add(drpTelCdKind)
        m_Controls.Add(drpFukusuModeKind)
        m_Controls.Add(frgGrid1)
        m_Controls.Add(frgGrid2)
        m_Controls.Add(btnLogin)
        m_Controls.Add(btnExit)
        Member.Text = SystemContext.ComMemberID
        ' With no login group, the group label and name are hidden, and the user-name label and
        ' UserID move up 20 pixels into the freed space; a UserID at Y 120 moves to Y 100.
        If SystemContext.LoginGroupID.Trim = String.Empty Then
            lblGroup.Visible = False
            GroupName.Visible = False
            lblUserNM.Location = New System.Drawing.Point(lblUserNM.Location.X, lblUserNM.Location.Y - 20)
            UserID.Location = New System.Drawing.Point(UserID.Location.X, UserID.Location.Y - 20)
        Else
            GroupName.Text = SystemContext.LoginGroupNM
        End If
        Me.Text = FORM_NM
        UserID.Text = SystemContext.LoginUserNM
    End Sub

    Protected Overrides Sub InitializeForm()
        MyBase.InitializeForm()

        ''全てのコントロールクリア
        Me.ClearControlsValue()

        '画面セット
        drpDbKind.SetItems()
        drpActionKind.SetItems()
        drpFukusuModeKind.SetItems()
        drpJikouStateKind.SetItems()
        drpTelCdKind.SetItems()
        btnLogin.Visible = False
        ' The dropdown items are loaded above before this runs, because InitializeMemberDicGrid
        ' selects values in those dropdowns and copies their displayed text into labels.
        InitializeMemberDicGrid()
        InitializeMemberFarPdtGrid()
        InitializeMemberLinGrid()
    End Sub

#End Region

#Region " コンストラクタ "

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'アプリケーション個別初期化処理.
        If SystemContext.Initialize = False Then
            ' If application setup fails, the constructor stops here, and service and fnc are not
            ' created by this constructor.
            Exit Sub
        End If

        '画面情報、ロジックの初期化
        service = New MemberDataService(frm)
        fnc = New MemberDataFunctions(frm)
    End Sub

#End Region

#Region " 初期データを設定する "
    ''' <summary>
    ''' The dropdowns are hidden and serve only to turn stored codes into display text: each code is
    ''' set as SelectedValue, and the dropdown's Text is then copied into the matching label. For
    ''' example, the db_sbt value selects the drpDbKind item with that value, and that item's text
    ''' becomes lblDbKind.Text.
    ''' </summary>
    Private Sub InitializeMemberDicGrid()
        Dim dt As DataTable = service.GetMemberData()

        'コンボボックスの非表示
        drpDbKind.Visible = False
        drpActionKind.Visible = False
        drpJikouStateKind.Visible = False
        drpTelCdKind.Visible = False
        drpFukusuModeKind.Visible = False
        If dt.Rows.Count > 0 Then
            ' Only the first row is shown; if the service returns several rows, the rest are
            ' ignored.
            Dim dr As DataRow = dt.Rows(0)
            'DB情報をを画面に設定
            drpDbKind.SelectedValue = ReplaceNullValueAsString(dr.Item("db_sbt"), String.Empty)
            drpActionKind.SelectedValue = ReplaceNullValueAsString(dr.Item("env_kbn"), String.Empty)
            drpJikouStateKind.SelectedValue = ReplaceNullValueAsString(dr.Item("acd_status_lbk_xst"), String.Empty)
            drpTelCdKind.SelectedValue = ReplaceNullValueAsString(dr.Item("tel_dic_use_kbn"), String.Empty)
            tel_dic_use_kbn.Visible = False
            lblTelCdKind.Visible = False
            acd_status_lbk_xst.Visible = False
            lblJikouStateKind.Visible = False
            mlt_add_mode_kbn.Visible = False
            lblFukusuModeKind.Visible = False
            drpFukusuModeKind.SelectedValue = ReplaceNullValueAsString(dr.Item("mlt_add_mode_kbn"), String.Empty)
            lblComMemberId.Text = ReplaceNullValueAsString(dr.Item("com_member_id"), String.Empty)
            lblPcId.Text = ReplaceNullValueAsString(dr.Item("com_pc_id"), String.Empty)


            lblDbKind.Text = drpDbKind.Text
            lblActionKind.Text = drpActionKind.Text
            lblJikouStateKind.Text = drpJikouStateKind.Text
            lblTelCdKind.Text = drpTelCdKind.Text
            lblFukusuModeKind.Text = drpFukusuModeKind.Text
            lblPcName.Text = ReplaceNullValueAsString(dr.Item("ClientPslCptNme"), String.Empty)
        Else
            ' With no member row, every dropdown selection and label is reset to empty.
            drpDbKind.SelectedValue = String.Empty
            drpActionKind.SelectedValue = String.Empty
            drpJikouStateKind.SelectedValue = String.Empty
            drpTelCdKind.SelectedValue = String.Empty
            drpFukusuModeKind.SelectedValue = String.Empty
            lblComMemberId.Text = String.Empty
            lblPcId.Text = String.Empty

            lblDbKind.Text = String.Empty
            lblActionKind.Text = String.Empty
            lblJikouStateKind.Text = String.Empty
            lblTelCdKind.Text = String.Empty
            lblFukusuModeKind.Text = String.Empty
            lblPcName.Text = String.Empty

        End If

    End Sub

    Private Sub InitializeMemberFarPdtGrid()
        frgGrid1.DataSource = service.GetMemberFarPdtDicData()
    End Sub

    Private Sub InitializeMemberLinGrid()
        ' The DataMaps are attached before the data is bound, so these columns show the mapped
        ' text for each stored code instead of the code itself.
        frgGrid2.Cols("siten_ren_kahi_kbn").DataMap = fnc.GetComboHash("支店連携可否区分")
        frgGrid2.Cols("syu_print_kahi_kbn").DataMap = fnc.GetComboHash("出荷先発行可否区分")
        frgGrid2.Cols("syu_print_numbering_kbn").DataMap = fnc.GetComboHash("出荷先発行枠採番号区分")
        ' Binding must happen before the loop below, which takes its row count from
        ' frgGrid2.Rows.Count.
        frgGrid2.DataSource = service.GetMemberLinDicData()

        Dim btnBchShp As Button
        Dim btnHndlngPlc As Button

        ' Row 0 is the grid's header row, so the loop starts at 1 and adds one pair of buttons for
        ' each data row present at load time.
        For cnt As Integer = 1 To frgGrid2.Rows.Count - 1
            btnBchShp = New Button
            btnHndlngPlc = New Button
            ' The button's Name holds its grid row number as text, and the click handlers convert
            ' it back; the button on row 3 is named "3" and reads its keys from frgGrid2 row 3.
            btnBchShp.Name = cnt.ToString
            btnBchShp.Text = "参照"
            btnHndlngPlc.Name = cnt.ToString
            btnHndlngPlc.Text = "参照"
            ' The first button is hosted in column 1 and opens the branch-shop link dialog; the
            ' second is hosted in column 2 and opens the handling-place link dialog.
            _hostedControls.Add(New HostedControlClass(Me.frgGrid2, btnBchShp, cnt, 1))
            AddHandler btnBchShp.Click, AddressOf btnBchShp_Click
            _hostedControls.Add(New HostedControlClass(Me.frgGrid2, btnHndlngPlc, cnt, 2))
            AddHandler btnHndlngPlc.Click, AddressOf btnHndlngPlc_Click
        Next
    End Sub

#End Region

#Region "コントロール共通プロパティ取得"
    ''' <summary>
    ''' コントロールより、共通プロパティを取得する.
    ''' </summary>
    ''' <param name="control"></param>
    ''' <returns>共通プロパティ文字列</returns>
    ''' <remarks>対象コントロール以外が入力された場合は空文字返却</remarks>
    Private Function ControlComGetter(ByVal control As IControlEx) As String
        ' Types are matched exactly with GetType.Equals, so a subclass of any listed control falls
        ' through to the final branch and yields an empty string.
        If control.GetType.Equals(GetType(EditText)) Then
            'EditTextの場合
            Return CType(control, EditText).Text
        ElseIf control.GetType.Equals(GetType(EditNumber)) Then
            'EditNumberの場合
            Return CType(control, EditNumber).Text
        ElseIf control.GetType.Equals(GetType(EditDate)) Then
            'EditDateの場合
            Return CType(control, EditDate).Text

        ElseIf control.GetType.Equals(GetType(DropDown)) Then
            'DropDownの場合
            If CType(control, DropDown).SelectedValue Is Nothing Then
                Return ""
            Else
                Return CType(control, DropDown).SelectedValue.ToString
            End If
        ElseIf control.GetType.Equals(GetType(CheckBoxEx)) Then
            If CType(control, CheckBoxEx).Checked = True Then
                Return "1"
            Else
                Return "0"
            End If
        Else
            Return ""
        End If
    End Function

    Private Sub frgGrid_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles frgGrid.AfterEdit

    End Sub
#End Region

#Region " 一覧フレックスグリッドの再表示時に、再配置する "

    ''' <summary>
    ''' グリッド上に配置したホストコントロールの再配置.
    ''' </summary>
    ''' <remarks>グリッドのタイミングに同期して実行される. setされたコントロールを
    ''' ホストしているグリッドのイベントを補足するために、グリッドインスタンスを保持し
    ''' そのインスタンスのイベントに割り込む.一覧グリッドを使用する際には必ず実装</remarks>
    Private Sub frgGrid2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frgGrid2.Paint
        ' Hosted buttons do not move with the grid by themselves. Every entry in _hostedControls
        ' is repositioned on each paint so the buttons follow scrolling and resizing.
        For Each hc As HostedControlClass In _hostedControls
            hc.UpdatePosition()
        Next
    End Sub

    ''' <summary>
    ''' Holds every HostedControlClass created in InitializeMemberLinGrid; the Paint handler walks
    ''' this list, so a hosted button not added here would not follow the grid.
    ''' </summary>
    Private _hostedControls As New ArrayList

#End Region

#Region " 一覧ボタンコントロールのClickメソッド "

    Private Sub btnBchShp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rowNo As Integer

        Try

            ' The Name is the row number set when the button was created; a non-numeric Name makes
            ' Convert.ToInt32 throw, which the Catch below reports.
            rowNo = Convert.ToInt32(CType(sender, Button).Name)

            ' The row's key cells are passed to the dialog, and a cell holding DBNull makes the
            ' CType to String throw. Using disposes the dialog once the modal ShowDialog returns.
            Using frm As New FrmT070MemberBchShpLnkageDic(CType(frgGrid2(rowNo, "com_member_id"), String), CType(frgGrid2(rowNo, "com_pc_id"), String), CType(frgGrid2(rowNo, "login_user_id"), String))
                frm.ShowDialog()
            End Using
            Me.Show()
        Catch ex As Exception
            ' Any error while reading the row or showing the dialog is shown to the user under the
            ' form's title instead of leaving the click handler.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnHndlngPlc_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rowNo As Integer

        Try

            rowNo = Convert.ToInt32(CType(sender, Button).Name)

            ' Same flow as btnBchShp_Click, but it opens FrmT070MemberHndlngPlcLnkageDic for the
            ' clicked row.
            Using frm As New FrmT070MemberHndlngPlcLnkageDic(CType(frgGrid2(rowNo, "com_member_id"), String), CType(frgGrid2(rowNo, "com_pc_id"), String), CType(frgGrid2(rowNo, "login_user_id"), String))
                frm.ShowDialog()
            End Using
            Me.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region " イベント "

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#End Region

End Class
