Imports C1.Win.C1FlexGrid

Namespace Controls

    ''' <summary>The client's list grid.</summary>
    Public Class FlexGridEx
        Inherits C1FlexGrid
        Implements IControlEx

        ''' <summary>
        ''' Value is only a stored property here. ClearControlsValue setting it to Nothing leaves
        ''' the grid's rows and DataSource as they were.
        ''' </summary>
        Public Property Group As GroupKey Implements IControlEx.Group
        Public Property GuideText As String Implements IControlEx.GuideText
        Public Property Value As Object Implements IControlEx.Value
        Public Property AllCheckBox As CheckBoxEx

    End Class

End Namespace
