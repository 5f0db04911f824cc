''' <summary>
''' Turns clicks on four toolbar buttons into parameterless events, so the hosting form subscribes
''' and does all chart work itself; the control keeps no state, passes no data, and each click
''' raises only its matching event.
''' </summary>
Public Class usrCmdEditarChart

#Region "Chart Refresh"
    Public Event ChartRefresh()
    Private Sub ToolStripButton_Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Refresh.Click
        ' With no handler attached the click does nothing, since RaiseEvent without subscribers is
        ' ignored.
        RaiseEvent ChartRefresh()
    End Sub
#End Region

#Region "Chart Cut"
    Public Event ChartCut()
    Private Sub ToolStripButton_ChartCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_ChartCut.Click
        RaiseEvent ChartCut()
    End Sub
#End Region

#Region "Fibonacci Retracements"
    ''' <summary>
    ''' Like the other events it carries no arguments, so handlers must take any chart or selection
    ''' data from their own state.
    ''' </summary>
    Public Event FiboRetracements()
    Private Sub ToolStripButton_Retracements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Retracements.Click
        RaiseEvent FiboRetracements()
    End Sub
#End Region

#Region "Fibonacci Projections"
    Public Event FiboProjections()
    Private Sub ToolStripButton_Projections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Projections.Click
        RaiseEvent FiboProjections()
    End Sub
#End Region

End Class
