Imports jp.pelrora.LabelPrintClient.Z01I01V01.Entity

Namespace Controls

    ''' <summary>
    ''' A combo box of the codes of one code class (KBN_NAME): SetItems lists them, its value is the
    ''' code (code_no) and its text the code's short name (code_ryaku_nm).
    ''' </summary>
    Public Class DropDown
        Inherits ComboBox
        Implements IControlEx

        Public Property Group As GroupKey Implements IControlEx.Group
        Public Property GuideText As String Implements IControlEx.GuideText
        Public Property KBN_NAME As String
        Public Property BgColor As Color
        Public Property FocusColor As Color
        Public Property CanCustomilze As Boolean
        Public Property IsRequired As Boolean

        ''' <summary>The selected code.</summary>
        Public Property Value As Object Implements IControlEx.Value
            Get
                Return SelectedValue
            End Get
            Set(ByVal value As Object)
                SelectedValue = value
            End Set
        End Property

        Public Sub SetItems()
            DisplayMember = "code_ryaku_nm"
            ValueMember = "code_no"
            DataSource = T070CodMst.GetCodeList(KBN_NAME)
        End Sub

    End Class

End Namespace
