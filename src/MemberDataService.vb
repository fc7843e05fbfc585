''' <summary>
''' The member data that MemberDataEditForm shows, read for the member and PC of SystemContext.
''' </summary>
Public Class MemberDataService

    Sub New(ByVal argfrm As MemberDataEditForm)
    End Sub

    Public Function GetMemberData() As DataTable
        Return New EntT070MemberDic().GetMemberData()
    End Function

    Public Function GetMemberFarPdtDicData() As DataTable
        Return New EntT070MemberFarPdtDic().GetMemberFarPdtDicData()
    End Function

    Public Function GetMemberLinDicData() As DataTable
        Return New EntT070MemberLinDic().GetMemberLinDicData()
    End Function

End Class
