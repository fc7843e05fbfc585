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

        ''' <summary>
        ''' Stacks every control again as its place in Controls says, the first on top: Mono's X11
        ''' driver can leave a control that was added later over the earlier ones.
        ''' </summary>
        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            RestackControls(Me)
            MyBase.OnShown(e)
        End Sub

        Private Shared Sub RestackControls(ByVal parent As Control)
            Dim children(parent.Controls.Count - 1) As Control
            parent.Controls.CopyTo(children, 0)
            For i As Integer = children.Length - 1 To 0 Step -1
                children(i).BringToFront()
                RestackControls(children(i))
            Next
        End Sub

    End Class

End Namespace
