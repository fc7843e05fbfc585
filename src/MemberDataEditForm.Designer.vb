<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MemberDataEditForm
    Inherits jp.pelrora.LabelPrintClient.Z01I01V01.Forms.BaseSubForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblPGNM As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MemberDataEditForm))
        Me.lblMemberID = New System.Windows.Forms.Label()
        Me.lblGroup = New System.Windows.Forms.Label()
        Me.lblUserNM = New System.Windows.Forms.Label()
        Me.CollapsePanel1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel()
        Me.grpHead3 = New System.Windows.Forms.GroupBox()
        Me.frgGrid2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx()
        Me.grpHead2 = New System.Windows.Forms.GroupBox()
        Me.frgGrid1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx()
        Me.grpHead1 = New System.Windows.Forms.GroupBox()
        Me.LabelEx1 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblTelCdKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblActionKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblPcName = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblPcId = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblFukusuModeKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblJikouStateKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblDbKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.lblComMemberId = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.drpFukusuModeKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.drpTelCdKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.drpJikouStateKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.drpActionKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.drpDbKind = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown()
        Me.mlt_add_mode_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.tel_dic_use_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.env_kbn = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.acd_status_lbk_xst = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.db_sbt = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.com_pc_id = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.com_member_id = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CollapsePanel2 = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel()
        Me.btnLogin = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.btnExit = New jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton()
        Me.Member = New System.Windows.Forms.Label()
        Me.UserID = New System.Windows.Forms.Label()
        Me.GroupName = New System.Windows.Forms.Label()
        lblPGNM = New System.Windows.Forms.Label()
        Me.CollapsePanel1.SuspendLayout
        Me.grpHead3.SuspendLayout
        CType(Me.frgGrid2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpHead2.SuspendLayout
        CType(Me.frgGrid1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpHead1.SuspendLayout
        CType(Me.LabelEx1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblTelCdKind,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblActionKind,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPcName,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPcId,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblFukusuModeKind,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblJikouStateKind,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDbKind,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblComMemberId,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.mlt_add_mode_kbn,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.tel_dic_use_kbn,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.env_kbn,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.acd_status_lbk_xst,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.db_sbt,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.com_pc_id,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.com_member_id,System.ComponentModel.ISupportInitialize).BeginInit
        Me.CollapsePanel2.SuspendLayout
        CType(Me.btnLogin,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.btnExit,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'lblPGNM
        '
        lblPGNM.AutoSize = true
        lblPGNM.Font = New System.Drawing.Font("MS UI Gothic", 19!)
        lblPGNM.Location = New System.Drawing.Point(17, 6)
        lblPGNM.Name = "lblPGNM"
        lblPGNM.Size = New System.Drawing.Size(176, 26)
        lblPGNM.TabIndex = 4
        lblPGNM.Text = "会員データ参照"
        '
        'lblMemberID
        '
        Me.lblMemberID.AutoSize = true
        Me.lblMemberID.Location = New System.Drawing.Point(30, 40)
        Me.lblMemberID.Name = "lblMemberID"
        Me.lblMemberID.Size = New System.Drawing.Size(46, 12)
        Me.lblMemberID.TabIndex = 5
        Me.lblMemberID.Text = "会員ID："
        '
        'lblGroup
        '
        Me.lblGroup.AutoSize = true
        Me.lblGroup.Location = New System.Drawing.Point(30, 60)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(49, 12)
        Me.lblGroup.TabIndex = 6
        Me.lblGroup.Text = "グループ："
        '
        'lblUserNM
        '
        Me.lblUserNM.AutoSize = true
        Me.lblUserNM.Location = New System.Drawing.Point(30, 80)
        Me.lblUserNM.Name = "lblUserNM"
        Me.lblUserNM.Size = New System.Drawing.Size(51, 12)
        Me.lblUserNM.TabIndex = 7
        Me.lblUserNM.Text = "ユーザー："
        '
        'CollapsePanel1
        '
        Me.CollapsePanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CollapsePanel1.Controls.Add(Me.grpHead3)
        Me.CollapsePanel1.Controls.Add(Me.grpHead2)
        Me.CollapsePanel1.Controls.Add(Me.grpHead1)
        Me.CollapsePanel1.Location = New System.Drawing.Point(16, 111)
        Me.CollapsePanel1.Name = "CollapsePanel1"
        Me.CollapsePanel1.Size = New System.Drawing.Size(990, 493)
        Me.CollapsePanel1.TabIndex = 8
        '
        'grpHead3
        '
        Me.grpHead3.Controls.Add(Me.frgGrid2)
        Me.grpHead3.Location = New System.Drawing.Point(20, 347)
        Me.grpHead3.Name = "grpHead3"
        Me.grpHead3.Size = New System.Drawing.Size(947, 134)
        Me.grpHead3.TabIndex = 2
        Me.grpHead3.TabStop = false
        Me.grpHead3.Text = "会員台帳ログインユーザー"
        '
        'frgGrid2
        '
        Me.frgGrid2.AllCheckBox = Nothing
        Me.frgGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.frgGrid2.AutoGenerateColumns = false
        Me.frgGrid2.ColumnInfo = resources.GetString("frgGrid2.ColumnInfo")
        Me.frgGrid2.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.frgGrid2.GuideText = Nothing
        Me.frgGrid2.Location = New System.Drawing.Point(21, 18)
        Me.frgGrid2.Name = "frgGrid2"
        Me.frgGrid2.Rows.DefaultSize = 18
        Me.frgGrid2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.frgGrid2.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.frgGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.frgGrid2.Size = New System.Drawing.Size(907, 112)
        Me.frgGrid2.StyleInfo = resources.GetString("frgGrid2.StyleInfo")
        Me.frgGrid2.TabIndex = 0
        Me.frgGrid2.Value = Nothing
        '
        'grpHead2
        '
        Me.grpHead2.Controls.Add(Me.frgGrid1)
        Me.grpHead2.Location = New System.Drawing.Point(20, 199)
        Me.grpHead2.Name = "grpHead2"
        Me.grpHead2.Size = New System.Drawing.Size(947, 142)
        Me.grpHead2.TabIndex = 1
        Me.grpHead2.TabStop = false
        Me.grpHead2.Text = "会員台帳申請運賃"
        '
        'frgGrid1
        '
        Me.frgGrid1.AllCheckBox = Nothing
        Me.frgGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.frgGrid1.AutoGenerateColumns = false
        Me.frgGrid1.ColumnInfo = resources.GetString("frgGrid1.ColumnInfo")
        Me.frgGrid1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.frgGrid1.GuideText = Nothing
        Me.frgGrid1.Location = New System.Drawing.Point(21, 21)
        Me.frgGrid1.Name = "frgGrid1"
        Me.frgGrid1.Rows.DefaultSize = 18
        Me.frgGrid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.frgGrid1.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.frgGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.frgGrid1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.frgGrid1.Size = New System.Drawing.Size(907, 112)
        Me.frgGrid1.StyleInfo = resources.GetString("frgGrid1.StyleInfo")
        Me.frgGrid1.TabIndex = 0
        Me.frgGrid1.Value = Nothing
        '
        'grpHead1
        '
        Me.grpHead1.Controls.Add(Me.LabelEx1)
        Me.grpHead1.Controls.Add(Me.lblTelCdKind)
        Me.grpHead1.Controls.Add(Me.lblActionKind)
        Me.grpHead1.Controls.Add(Me.lblPcName)
        Me.grpHead1.Controls.Add(Me.lblPcId)
        Me.grpHead1.Controls.Add(Me.lblFukusuModeKind)
        Me.grpHead1.Controls.Add(Me.lblJikouStateKind)
        Me.grpHead1.Controls.Add(Me.lblDbKind)
        Me.grpHead1.Controls.Add(Me.lblComMemberId)
        Me.grpHead1.Controls.Add(Me.drpFukusuModeKind)
        Me.grpHead1.Controls.Add(Me.drpTelCdKind)
        Me.grpHead1.Controls.Add(Me.drpJikouStateKind)
        Me.grpHead1.Controls.Add(Me.drpActionKind)
        Me.grpHead1.Controls.Add(Me.drpDbKind)
        Me.grpHead1.Controls.Add(Me.mlt_add_mode_kbn)
        Me.grpHead1.Controls.Add(Me.tel_dic_use_kbn)
        Me.grpHead1.Controls.Add(Me.env_kbn)
        Me.grpHead1.Controls.Add(Me.acd_status_lbk_xst)
        Me.grpHead1.Controls.Add(Me.db_sbt)
        Me.grpHead1.Controls.Add(Me.com_pc_id)
        Me.grpHead1.Controls.Add(Me.com_member_id)
        Me.grpHead1.Controls.Add(Me.Panel1)
        Me.grpHead1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpHead1.Location = New System.Drawing.Point(20, 15)
        Me.grpHead1.Name = "grpHead1"
        Me.grpHead1.Size = New System.Drawing.Size(947, 182)
        Me.grpHead1.TabIndex = 0
        Me.grpHead1.TabStop = false
        Me.grpHead1.Text = "基本情報"
        '
        'LabelEx1
        '
        Me.LabelEx1.AutoSize = true
        Me.LabelEx1.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.LabelEx1.GuideText = Nothing
        Me.LabelEx1.Location = New System.Drawing.Point(357, 24)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.Size = New System.Drawing.Size(59, 12)
        Me.LabelEx1.TabIndex = 19
        Me.LabelEx1.Text = "パソコン名 :"
        Me.LabelEx1.Value = "パソコン名 :"
        '
        'lblTelCdKind
        '
        Me.lblTelCdKind.AutoSize = true
        Me.lblTelCdKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblTelCdKind.GuideText = Nothing
        Me.lblTelCdKind.Location = New System.Drawing.Point(480, 119)
        Me.lblTelCdKind.Name = "lblTelCdKind"
        Me.lblTelCdKind.Size = New System.Drawing.Size(0, 12)
        Me.lblTelCdKind.TabIndex = 18
        Me.lblTelCdKind.Value = ""
        '
        'lblActionKind
        '
        Me.lblActionKind.AutoSize = true
        Me.lblActionKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblActionKind.GuideText = Nothing
        Me.lblActionKind.Location = New System.Drawing.Point(420, 95)
        Me.lblActionKind.Name = "lblActionKind"
        Me.lblActionKind.Size = New System.Drawing.Size(0, 12)
        Me.lblActionKind.TabIndex = 17
        Me.lblActionKind.Value = ""
        '
        'lblPcName
        '
        Me.lblPcName.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblPcName.GuideText = Nothing
        Me.lblPcName.Location = New System.Drawing.Point(423, 24)
        Me.lblPcName.Name = "lblPcName"
        Me.lblPcName.Size = New System.Drawing.Size(275, 52)
        Me.lblPcName.TabIndex = 16
        Me.lblPcName.Text = "123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890"
        Me.lblPcName.Value = "123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890"
        '
        'lblPcId
        '
        Me.lblPcId.AutoSize = true
        Me.lblPcId.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblPcId.GuideText = Nothing
        Me.lblPcId.Location = New System.Drawing.Point(787, 24)
        Me.lblPcId.Name = "lblPcId"
        Me.lblPcId.Size = New System.Drawing.Size(29, 12)
        Me.lblPcId.TabIndex = 16
        Me.lblPcId.Text = "0001"
        Me.lblPcId.Value = "0001"
        '
        'lblFukusuModeKind
        '
        Me.lblFukusuModeKind.AutoSize = true
        Me.lblFukusuModeKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblFukusuModeKind.GuideText = Nothing
        Me.lblFukusuModeKind.Location = New System.Drawing.Point(200, 145)
        Me.lblFukusuModeKind.Name = "lblFukusuModeKind"
        Me.lblFukusuModeKind.Size = New System.Drawing.Size(0, 12)
        Me.lblFukusuModeKind.TabIndex = 15
        Me.lblFukusuModeKind.Value = ""
        '
        'lblJikouStateKind
        '
        Me.lblJikouStateKind.AutoSize = true
        Me.lblJikouStateKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblJikouStateKind.GuideText = Nothing
        Me.lblJikouStateKind.Location = New System.Drawing.Point(200, 119)
        Me.lblJikouStateKind.Name = "lblJikouStateKind"
        Me.lblJikouStateKind.Size = New System.Drawing.Size(0, 12)
        Me.lblJikouStateKind.TabIndex = 14
        Me.lblJikouStateKind.Value = ""
        '
        'lblDbKind
        '
        Me.lblDbKind.AutoSize = true
        Me.lblDbKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblDbKind.GuideText = Nothing
        Me.lblDbKind.Location = New System.Drawing.Point(182, 95)
        Me.lblDbKind.Name = "lblDbKind"
        Me.lblDbKind.Size = New System.Drawing.Size(0, 12)
        Me.lblDbKind.TabIndex = 13
        Me.lblDbKind.Value = ""
        '
        'lblComMemberId
        '
        Me.lblComMemberId.AutoSize = true
        Me.lblComMemberId.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.lblComMemberId.GuideText = Nothing
        Me.lblComMemberId.Location = New System.Drawing.Point(105, 24)
        Me.lblComMemberId.Name = "lblComMemberId"
        Me.lblComMemberId.Size = New System.Drawing.Size(0, 12)
        Me.lblComMemberId.TabIndex = 12
        Me.lblComMemberId.Value = ""
        '
        'drpFukusuModeKind
        '
        Me.drpFukusuModeKind.BackColor = System.Drawing.Color.White
        Me.drpFukusuModeKind.BgColor = System.Drawing.Color.White
        Me.drpFukusuModeKind.CanCustomilze = true
        Me.drpFukusuModeKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFukusuModeKind.FocusColor = System.Drawing.Color.LightBlue
        Me.drpFukusuModeKind.FormattingEnabled = true
        Me.drpFukusuModeKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.drpFukusuModeKind.GuideText = Nothing
        Me.drpFukusuModeKind.IsRequired = false
        Me.drpFukusuModeKind.KBN_NAME = "複数個追加モード区分"
        Me.drpFukusuModeKind.Location = New System.Drawing.Point(202, 142)
        Me.drpFukusuModeKind.Name = "drpFukusuModeKind"
        Me.drpFukusuModeKind.Size = New System.Drawing.Size(121, 20)
        Me.drpFukusuModeKind.TabIndex = 11
        Me.drpFukusuModeKind.Value = ""
        '
        'drpTelCdKind
        '
        Me.drpTelCdKind.BackColor = System.Drawing.Color.White
        Me.drpTelCdKind.BgColor = System.Drawing.Color.White
        Me.drpTelCdKind.CanCustomilze = true
        Me.drpTelCdKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpTelCdKind.FocusColor = System.Drawing.Color.LightBlue
        Me.drpTelCdKind.FormattingEnabled = true
        Me.drpTelCdKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.drpTelCdKind.GuideText = Nothing
        Me.drpTelCdKind.IsRequired = false
        Me.drpTelCdKind.KBN_NAME = "電話帳ＣＤ利用区分"
        Me.drpTelCdKind.Location = New System.Drawing.Point(482, 116)
        Me.drpTelCdKind.Name = "drpTelCdKind"
        Me.drpTelCdKind.Size = New System.Drawing.Size(121, 20)
        Me.drpTelCdKind.TabIndex = 10
        Me.drpTelCdKind.Value = ""
        '
        'drpJikouStateKind
        '
        Me.drpJikouStateKind.BackColor = System.Drawing.Color.White
        Me.drpJikouStateKind.BgColor = System.Drawing.Color.White
        Me.drpJikouStateKind.CanCustomilze = true
        Me.drpJikouStateKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpJikouStateKind.FocusColor = System.Drawing.Color.LightBlue
        Me.drpJikouStateKind.FormattingEnabled = true
        Me.drpJikouStateKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.drpJikouStateKind.GuideText = Nothing
        Me.drpJikouStateKind.IsRequired = false
        Me.drpJikouStateKind.KBN_NAME = "事故ステータス連携有無区分"
        Me.drpJikouStateKind.Location = New System.Drawing.Point(202, 116)
        Me.drpJikouStateKind.Name = "drpJikouStateKind"
        Me.drpJikouStateKind.Size = New System.Drawing.Size(121, 20)
        Me.drpJikouStateKind.TabIndex = 9
        Me.drpJikouStateKind.Value = ""
        '
        'drpActionKind
        '
        Me.drpActionKind.BackColor = System.Drawing.Color.White
        Me.drpActionKind.BgColor = System.Drawing.Color.White
        Me.drpActionKind.CanCustomilze = true
        Me.drpActionKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpActionKind.FocusColor = System.Drawing.Color.LightBlue
        Me.drpActionKind.FormattingEnabled = true
        Me.drpActionKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.drpActionKind.GuideText = Nothing
        Me.drpActionKind.IsRequired = false
        Me.drpActionKind.KBN_NAME = "動作区分"
        Me.drpActionKind.Location = New System.Drawing.Point(482, 92)
        Me.drpActionKind.Name = "drpActionKind"
        Me.drpActionKind.Size = New System.Drawing.Size(121, 20)
        Me.drpActionKind.TabIndex = 8
        Me.drpActionKind.Value = ""
        '
        'drpDbKind
        '
        Me.drpDbKind.BackColor = System.Drawing.Color.White
        Me.drpDbKind.BgColor = System.Drawing.Color.White
        Me.drpDbKind.CanCustomilze = true
        Me.drpDbKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpDbKind.FocusColor = System.Drawing.Color.LightBlue
        Me.drpDbKind.FormattingEnabled = true
        Me.drpDbKind.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.Group1
        Me.drpDbKind.GuideText = Nothing
        Me.drpDbKind.IsRequired = false
        Me.drpDbKind.KBN_NAME = "ＤＢ種別"
        Me.drpDbKind.Location = New System.Drawing.Point(202, 92)
        Me.drpDbKind.Name = "drpDbKind"
        Me.drpDbKind.Size = New System.Drawing.Size(121, 20)
        Me.drpDbKind.TabIndex = 7
        Me.drpDbKind.Value = ""
        '
        'mlt_add_mode_kbn
        '
        Me.mlt_add_mode_kbn.AutoSize = true
        Me.mlt_add_mode_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.mlt_add_mode_kbn.GuideText = Nothing
        Me.mlt_add_mode_kbn.Location = New System.Drawing.Point(41, 145)
        Me.mlt_add_mode_kbn.Name = "mlt_add_mode_kbn"
        Me.mlt_add_mode_kbn.Size = New System.Drawing.Size(99, 12)
        Me.mlt_add_mode_kbn.TabIndex = 6
        Me.mlt_add_mode_kbn.Text = "複数個追加モード :"
        Me.mlt_add_mode_kbn.Value = "複数個追加モード :"
        '
        'tel_dic_use_kbn
        '
        Me.tel_dic_use_kbn.AutoSize = true
        Me.tel_dic_use_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.tel_dic_use_kbn.GuideText = Nothing
        Me.tel_dic_use_kbn.Location = New System.Drawing.Point(357, 119)
        Me.tel_dic_use_kbn.Name = "tel_dic_use_kbn"
        Me.tel_dic_use_kbn.Size = New System.Drawing.Size(113, 12)
        Me.tel_dic_use_kbn.TabIndex = 5
        Me.tel_dic_use_kbn.Text = "電話帳ＣＤ利用区分 :"
        Me.tel_dic_use_kbn.Value = "電話帳ＣＤ利用区分 :"
        '
        'env_kbn
        '
        Me.env_kbn.AutoSize = true
        Me.env_kbn.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.env_kbn.GuideText = Nothing
        Me.env_kbn.Location = New System.Drawing.Point(357, 95)
        Me.env_kbn.Name = "env_kbn"
        Me.env_kbn.Size = New System.Drawing.Size(59, 12)
        Me.env_kbn.TabIndex = 4
        Me.env_kbn.Text = "利用区分 :"
        Me.env_kbn.Value = "利用区分 :"
        '
        'acd_status_lbk_xst
        '
        Me.acd_status_lbk_xst.AutoSize = true
        Me.acd_status_lbk_xst.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.acd_status_lbk_xst.GuideText = Nothing
        Me.acd_status_lbk_xst.Location = New System.Drawing.Point(39, 119)
        Me.acd_status_lbk_xst.Name = "acd_status_lbk_xst"
        Me.acd_status_lbk_xst.Size = New System.Drawing.Size(104, 12)
        Me.acd_status_lbk_xst.TabIndex = 3
        Me.acd_status_lbk_xst.Text = "事故ステータス連携 :"
        Me.acd_status_lbk_xst.Value = "事故ステータス連携 :"
        '
        'db_sbt
        '
        Me.db_sbt.AutoSize = true
        Me.db_sbt.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.db_sbt.GuideText = Nothing
        Me.db_sbt.Location = New System.Drawing.Point(39, 95)
        Me.db_sbt.Name = "db_sbt"
        Me.db_sbt.Size = New System.Drawing.Size(136, 12)
        Me.db_sbt.TabIndex = 2
        Me.db_sbt.Text = "クライアントサーバでの運用 :"
        Me.db_sbt.Value = "クライアントサーバでの運用 :"
        '
        'com_pc_id
        '
        Me.com_pc_id.AutoSize = true
        Me.com_pc_id.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.com_pc_id.GuideText = Nothing
        Me.com_pc_id.Location = New System.Drawing.Point(724, 24)
        Me.com_pc_id.Name = "com_pc_id"
        Me.com_pc_id.Size = New System.Drawing.Size(59, 12)
        Me.com_pc_id.TabIndex = 1
        Me.com_pc_id.Text = "パソコンＩＤ :"
        Me.com_pc_id.Value = "パソコンＩＤ :"
        '
        'com_member_id
        '
        Me.com_member_id.AutoSize = true
        Me.com_member_id.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.com_member_id.GuideText = Nothing
        Me.com_member_id.Location = New System.Drawing.Point(41, 24)
        Me.com_member_id.Name = "com_member_id"
        Me.com_member_id.Size = New System.Drawing.Size(59, 12)
        Me.com_member_id.TabIndex = 0
        Me.com_member_id.Text = "会員番号 :"
        Me.com_member_id.Value = "会員番号 :"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(22, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(905, 97)
        Me.Panel1.TabIndex = 20
        '
        'CollapsePanel2
        '
        Me.CollapsePanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CollapsePanel2.Controls.Add(Me.btnLogin)
        Me.CollapsePanel2.Controls.Add(Me.btnExit)
        Me.CollapsePanel2.Location = New System.Drawing.Point(16, 621)
        Me.CollapsePanel2.Name = "CollapsePanel2"
        Me.CollapsePanel2.Size = New System.Drawing.Size(990, 54)
        Me.CollapsePanel2.TabIndex = 9
        '
        'btnLogin
        '
        Me.btnLogin.Assembly = ""
        Me.btnLogin.CanCustomilze = true
        Me.btnLogin.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnLogin.GuideText = Nothing
        Me.btnLogin.Location = New System.Drawing.Point(892, 9)
        Me.btnLogin.Method = ""
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Parameter = ""
        Me.btnLogin.Size = New System.Drawing.Size(75, 35)
        Me.btnLogin.TabIndex = 1
        Me.btnLogin.Text = "適用"
        Me.btnLogin.UseVisualStyleBackColor = true
        Me.btnLogin.Value = Nothing
        '
        'btnExit
        '
        Me.btnExit.Assembly = ""
        Me.btnExit.CanCustomilze = true
        Me.btnExit.Group = jp.pelrora.LabelPrintClient.Z01I01V01.Controls.GroupKey.None
        Me.btnExit.GuideText = Nothing
        Me.btnExit.Location = New System.Drawing.Point(20, 9)
        Me.btnExit.Method = ""
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Parameter = ""
        Me.btnExit.Size = New System.Drawing.Size(75, 35)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "戻る"
        Me.btnExit.UseVisualStyleBackColor = true
        Me.btnExit.Value = Nothing
        '
        'Member
        '
        Me.Member.AutoSize = true
        Me.Member.Location = New System.Drawing.Point(81, 40)
        Me.Member.Name = "Member"
        Me.Member.Size = New System.Drawing.Size(0, 12)
        Me.Member.TabIndex = 10
        '
        'UserID
        '
        Me.UserID.AutoSize = true
        Me.UserID.Location = New System.Drawing.Point(81, 80)
        Me.UserID.Name = "UserID"
        Me.UserID.Size = New System.Drawing.Size(0, 12)
        Me.UserID.TabIndex = 12
        '
        'GroupName
        '
        Me.GroupName.AutoSize = true
        Me.GroupName.Location = New System.Drawing.Point(81, 60)
        Me.GroupName.Name = "GroupName"
        Me.GroupName.Size = New System.Drawing.Size(0, 12)
        Me.GroupName.TabIndex = 11
        '
        'MemberDataEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.ClientSize = New System.Drawing.Size(1014, 687)
        Me.Controls.Add(Me.UserID)
        Me.Controls.Add(Me.GroupName)
        Me.Controls.Add(Me.Member)
        Me.Controls.Add(Me.CollapsePanel2)
        Me.Controls.Add(Me.CollapsePanel1)
        Me.Controls.Add(Me.lblUserNM)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.lblMemberID)
        Me.Controls.Add(lblPGNM)
        Me.Name = "MemberDataEditForm"
        Me.Text = FORM_NM
        Me.CollapsePanel1.ResumeLayout(false)
        Me.grpHead3.ResumeLayout(false)
        CType(Me.frgGrid2,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpHead2.ResumeLayout(false)
        CType(Me.frgGrid1,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpHead1.ResumeLayout(false)
        Me.grpHead1.PerformLayout
        CType(Me.LabelEx1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTelCdKind,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblActionKind,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPcName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPcId,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblFukusuModeKind,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblJikouStateKind,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblDbKind,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblComMemberId,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.mlt_add_mode_kbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.tel_dic_use_kbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.env_kbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.acd_status_lbk_xst,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.db_sbt,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.com_pc_id,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.com_member_id,System.ComponentModel.ISupportInitialize).EndInit
        Me.CollapsePanel2.ResumeLayout(false)
        CType(Me.btnLogin,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.btnExit,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents pnlHead As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel
    Friend WithEvents EditText4 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents LabelEx6 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents EditText3 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents LabelEx5 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents EditText2 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents LabelEx2 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents CheckBoxEx2 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
    Friend WithEvents CheckBoxEx1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
    Friend WithEvents chkGomi As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
    Friend WithEvents txtKiji_cd As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents lblYubinBango As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents txtKiji_nm As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.EditText
    Friend WithEvents lblKokyaku As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents btnClear As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
    Friend WithEvents pnlGrid As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel
    Friend WithEvents grpDetail As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapseGroupBox
    Friend WithEvents lblTodofuken As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents chkBunrui_kbn As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents frgGrid As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx
    Friend WithEvents chkAll As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CheckBoxEx
    Friend WithEvents btnSearch As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
    Friend WithEvents lblMemberID As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents lblUserNM As System.Windows.Forms.Label
    Friend WithEvents CollapsePanel1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel
    Friend WithEvents grpHead3 As System.Windows.Forms.GroupBox
    Friend WithEvents frgGrid2 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx
    Friend WithEvents grpHead2 As System.Windows.Forms.GroupBox
    Friend WithEvents frgGrid1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FlexGridEx
    Friend WithEvents grpHead1 As System.Windows.Forms.GroupBox
    Friend WithEvents mlt_add_mode_kbn As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents tel_dic_use_kbn As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents env_kbn As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents acd_status_lbk_xst As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents db_sbt As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents com_pc_id As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents com_member_id As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents CollapsePanel2 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.CollapsePanel
    Friend WithEvents btnLogin As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
    Friend WithEvents btnExit As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.FunctionButton
    Friend WithEvents Member As System.Windows.Forms.Label
    Friend WithEvents UserID As System.Windows.Forms.Label
    Friend WithEvents drpActionKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents drpDbKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents drpFukusuModeKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents drpTelCdKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents drpJikouStateKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.DropDown
    Friend WithEvents lblTelCdKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblActionKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblPcId As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblFukusuModeKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblJikouStateKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblDbKind As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblComMemberId As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents GroupName As System.Windows.Forms.Label
    Friend WithEvents LabelEx1 As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents lblPcName As jp.pelrora.LabelPrintClient.Z01I01V01.Controls.LabelEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
