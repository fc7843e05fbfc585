Imports System.Xml.Linq
Imports Xunit

''' <summary>The program opens 会員データ編集 with the login of the settings.</summary>
Public Class StartTests

    <Fact>
    Public Sub ShowsTitleAndHeaderFromSettings()
        MakeDatabase()
        RunProgram(Sub(frm)
                       Assert.Equal("会員データ編集", frm.Text)
                       Assert.Equal("M0000001", frm.Member.Text)
                       Assert.True(frm.GroupName.Visible)
                       Assert.Equal("本社", frm.GroupName.Text)
                       Assert.Equal("管理者", frm.UserID.Text)
                       ' With a login group set, the user line sits at 80.
                       Assert.Equal(80, frm.UserID.Top)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WithoutLoginGroupHidesGroupLineAndMovesUserLineUp()
        MakeDatabase()
        ' The program reads its settings from the AppDomain's configuration file, so a copy with
        ' LoginGroupID emptied is given to a new AppDomain instead of changing this one's.
        Dim file As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim config As XDocument = XDocument.Load(file)
        config...<add>.Single(Function(add) add.@key = "LoginGroupID").@value = ""
        config.Save(file & ".nogroup")
        Dim domain As AppDomain = AppDomain.CreateDomain("nogroup", Nothing, New AppDomainSetup With {
            .ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = file & ".nogroup"})
        Try
            ' HeaderReader derives from MarshalByRefObject, so Read runs inside the new domain and
            ' only its string comes back.
            Dim reader As HeaderReader = CType(domain.CreateInstanceAndUnwrap(
                GetType(HeaderReader).Assembly.FullName, GetType(HeaderReader).FullName), HeaderReader)
            ' Group label and name hidden, and both user lines at 60, which is 20 higher than the
            ' 80 seen with a group.
            Assert.Equal("False False 60 60 管理者", reader.Read())
        Finally
            ' Unloading in Finally drops the domain even when the assertion fails.
            AppDomain.Unload(domain)
        End Try
    End Sub

End Class

''' <summary>Reads the header of the program started in an AppDomain of other settings.</summary>
Public Class HeaderReader
    Inherits MarshalByRefObject

    ''' <summary>
    ''' Packs the header's state into one string, so it crosses the domain boundary as a plain
    ''' value.
    ''' </summary>
    Public Function Read() As String
        Dim header As String = Nothing
        RunProgram(Sub(frm) header = String.Join(" ", frm.lblGroup.Visible, frm.GroupName.Visible,
                                                  frm.lblUserNM.Top, frm.UserID.Top, frm.UserID.Text))
        Return header
    End Function

End Class
