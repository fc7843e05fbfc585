Imports jp.pelrora.LabelPrintClient.Z01I01V01.Controls

Namespace Forms

    ''' <summary>
    ''' Base of the client's screens. When the form loads it runs Initialize and then
    ''' InitializeForm; m_Controls holds the controls whose values ClearControlsValue clears.
    ''' </summary>
    Public Class BaseSubForm
        Inherits Form

        Protected m_Controls As New List(Of IControlEx)

        Protected Overridable Sub Initialize()
        End Sub

        Protected Overridable Sub InitializeForm()
        End Sub

        Protected Sub ClearControlsValue()
            For Each ctl As IControlEx In m_Controls
                ctl.Value = Nothing
            Next
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            Initialize()
            InitializeForm()
            MyBase.OnLoad(e)
        End Sub

    End Class

End Namespace
