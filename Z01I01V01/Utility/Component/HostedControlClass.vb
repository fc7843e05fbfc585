Imports C1.Win.C1FlexGrid

Namespace Utility.Component

    ''' <summary>
    ''' Hosts a control on a grid over one cell. UpdatePosition, called when the grid paints, keeps
    ''' it on that cell as the grid scrolls, and hides it while the cell is out of sight.
    ''' </summary>
    Public Class HostedControlClass
        Private ReadOnly m_Grid As C1FlexGrid
        Private ReadOnly m_Control As Control
        Private ReadOnly m_Row As Integer
        Private ReadOnly m_Col As Integer

        Public Sub New(ByVal grid As C1FlexGrid, ByVal control As Control, ByVal row As Integer, ByVal col As Integer)
            m_Grid = grid
            m_Control = control
            m_Row = row
            m_Col = col
            m_Grid.Controls.Add(m_Control)
            UpdatePosition()
        End Sub

        Public Sub UpdatePosition()
            Dim rect As Rectangle = m_Grid.GetCellRect(m_Row, m_Col)
            m_Control.Visible = Not rect.IsEmpty
            m_Control.Bounds = rect
        End Sub

    End Class

End Namespace
