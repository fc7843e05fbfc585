Imports System.ComponentModel

Namespace Controls

    ''' <summary>A label whose Value is its text.</summary>
    Public Class LabelEx
        Inherits Label
        Implements IControlEx, ISupportInitialize

        Public Property Group As GroupKey Implements IControlEx.Group
        Public Property GuideText As String Implements IControlEx.GuideText

        ''' <summary>
        ''' Value is the label's Text both ways, so a value of 12 is read back as the string "12".
        ''' </summary>
        Public Property Value As Object Implements IControlEx.Value
            Get
                Return Text
            End Get
            Set(ByVal value As Object)
                ' CStr keeps Nothing as Nothing, which is what ClearControlsValue passes. A value
                ' CStr cannot convert throws InvalidCastException.
                Text = CStr(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
