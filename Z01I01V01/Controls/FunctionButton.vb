Imports System.ComponentModel

Namespace Controls

    ''' <summary>A button of the screen's function row.</summary>
    Public Class FunctionButton
        Inherits Button
        Implements IControlEx, ISupportInitialize

        Public Property Group As GroupKey Implements IControlEx.Group
        Public Property GuideText As String Implements IControlEx.GuideText
        ''' <summary>
        ''' Value is a stored property of its own, apart from the button's Text, so clearing it
        ''' leaves the caption unchanged.
        ''' </summary>
        Public Property Value As Object Implements IControlEx.Value
        Public Property Assembly As String
        Public Property Method As String
        Public Property Parameter As String
        Public Property CanCustomilze As Boolean

        ''' <summary>
        ''' Both ISupportInitialize methods are empty, so a designer's BeginInit and EndInit around
        ''' property setting change nothing on this button.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
