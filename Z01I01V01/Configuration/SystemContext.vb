Namespace Configuration

    ''' <summary>
    ''' The member, PC and login of this client, read from the program's settings (the appSettings
    ''' of its .config file) by Initialize.
    ''' </summary>
    Public Class SystemContext

        Public Shared Property ComMemberID As String
        Public Shared Property ComPcID As String
        Public Shared Property LoginGroupID As String
        Public Shared Property LoginGroupNM As String
        Public Shared Property LoginUserID As String
        Public Shared Property LoginUserNM As String

        Public Class SysInfo
            ''' <summary>0: the database takes Access SQL; any other value: SQL Server SQL.</summary>
            Public Shared SQLType As Integer
        End Class

        ''' <summary>Reads the settings; False when they name no member.</summary>
        Public Shared Function Initialize() As Boolean
            Dim settings = Global.System.Configuration.ConfigurationManager.AppSettings
            ComMemberID = settings("ComMemberID")
            ComPcID = settings("ComPcID")
            LoginGroupID = settings("LoginGroupID")
            LoginGroupNM = settings("LoginGroupNM")
            LoginUserID = settings("LoginUserID")
            LoginUserNM = settings("LoginUserNM")
            SysInfo.SQLType = CInt(settings("SQLType"))
            Return Not String.IsNullOrEmpty(ComMemberID)
        End Function

    End Class

End Namespace
