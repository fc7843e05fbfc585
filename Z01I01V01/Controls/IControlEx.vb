Namespace Controls

    ''' <summary>The input group a control belongs to.</summary>
    Public Enum GroupKey
        ''' <summary>
        ''' None is the enum's zero value, so a control whose Group is never set belongs to None.
        ''' </summary>
        None
        Group1
    End Enum

    ''' <summary>What the client's own controls share.</summary>
    Public Interface IControlEx
        Property Group As GroupKey
        Property GuideText As String
        ''' <summary>
        ''' BaseSubForm.ClearControlsValue sets this to Nothing on each registered control, so each
        ''' implementation decides what Nothing means.
        ''' </summary>
        Property Value As Object
    End Interface

    ''' <summary>
    ''' The classes below add no members and do not implement IControlEx, so none of them can go
    ''' into m_Controls.
    ''' </summary>
    Public Class CollapsePanel
        Inherits Panel
    End Class

    Public Class CollapseGroupBox
        Inherits GroupBox
    End Class

    Public Class EditText
        Inherits TextBox
    End Class

    Public Class EditNumber
        Inherits TextBox
    End Class

    Public Class EditDate
        Inherits TextBox
    End Class

    Public Class CheckBoxEx
        Inherits CheckBox
    End Class

End Namespace
