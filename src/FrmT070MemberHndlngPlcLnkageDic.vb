Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

''' <summary>
''' 会員別集荷場所連携辞書: lists the handling-place links of today of one member, PC and login user.
''' </summary>
Public Class FrmT070MemberHndlngPlcLnkageDic
    Inherits Z01I01V01.Forms.BaseSubForm

    ''' <summary>
    ''' Unlike the branch-shop screen, no column layout is set for this grid.
    ''' </summary>
    Friend WithEvents frgGrid As New FlexGridEx With {.Dock = DockStyle.Fill}

    ''' <summary>
    ''' The three IDs come from the caller, not from SystemContext, and are passed to the query as
    ''' they are.
    ''' </summary>
    Private ReadOnly m_MemberId As String
    Private ReadOnly m_PcId As String
    Private ReadOnly m_LoginUserId As String

    Public Sub New(ByVal argMemberId As String, ByVal argPcId As String, ByVal argLoginUserId As String)
        m_MemberId = argMemberId
        m_PcId = argPcId
        m_LoginUserId = argLoginUserId
        Me.Text = "会員別集荷場所連携辞書"
        Me.ClientSize = New System.Drawing.Size(800, 300)
        Me.Controls.Add(frgGrid)
    End Sub

    ''' <summary>
    ''' This runs from OnLoad after Initialize, so the query runs once, when the form loads.
    ''' </summary>
    Protected Overrides Sub InitializeForm()
        MyBase.InitializeForm()
        ' The rows arrive sorted by ScrLstDspOrdNum, and the DataTable itself becomes the grid's
        ' DataSource.
        frgGrid.DataSource = New EntT070MemberHndlngPlcLnkageDic().GetMemberHndlngPlcLnkageData(m_MemberId, m_PcId, m_LoginUserId)
    End Sub

End Class
