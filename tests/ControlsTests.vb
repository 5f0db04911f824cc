Imports myUsrControls

''' <summary>Jobs of the myUsrControls command bars.</summary>
Public Class ControlsTests

    Private Shared Function Button(ByVal bar As UserControl, ByVal name As String) As ToolStripItem
        ' Each command bar keeps its ToolStrip as its first child control, and the button is found
        ' there by name.
        Return CType(bar.Controls(0), ToolStrip).Items(name)
    End Function

    <Fact>
    Public Sub ChartBar_EachButtonRaisesItsEvent()
        Dim raised As New List(Of String)
        Ui.Run(Sub()
                   Dim bar As New usrCmdEditarChart
                   AddHandler bar.ChartRefresh, Sub() raised.Add("Refresh")
                   AddHandler bar.ChartCut, Sub() raised.Add("Cut")
                   AddHandler bar.FiboRetracements, Sub() raised.Add("Retracements")
                   AddHandler bar.FiboProjections, Sub() raised.Add("Projections")
                   ' The buttons are clicked in this order, and the events are expected in the
                   ' same order.
                   For Each name As String In {"ToolStripButton_Refresh", "ToolStripButton_ChartCut", "ToolStripButton_Retracements", "ToolStripButton_Projections"}
                       Button(bar, name).PerformClick()
                   Next
               End Sub)
        ' This check runs after the run returns, so each event has to be raised during its
        ' PerformClick.
        Assert.Equal(New String() {"Refresh", "Cut", "Retracements", "Projections"}, raised)
    End Sub

    <Fact>
    Public Sub SaveBar_ShowsHidesEnables_AndRaisesSaveAndClose()
        Dim raised As New List(Of String)
        Ui.Run(Sub()
                   Dim bar As New UserCmdEditarSoGrava
                   AddHandler bar.Save, Sub() raised.Add("Save")
                   AddHandler bar.Close, Sub() raised.Add("Close")
                   ' Setting MostraBotaoAdd and MostraBotaoRefresh to False hides the Add and
                   ' Refresh buttons while Send stays available; GravarEnabled switches whether
                   ' Save is enabled.
                   bar.MostraBotaoAdd = False
                   bar.MostraBotaoRefresh = False
                   Assert.False(Button(bar, "ToolStripButton_Add").Available)
                   Assert.False(Button(bar, "ToolStripButton_Refresh").Available)
                   Assert.True(Button(bar, "ToolStripButton_Send").Available)
                   bar.GravarEnabled = False
                   Assert.False(Button(bar, "ToolStripButton_Save").Enabled)
                   bar.GravarEnabled = True
                   Assert.True(Button(bar, "ToolStripButton_Save").Enabled)
                   ' Save and Close each raise their own event, in click order.
                   Button(bar, "ToolStripButton_Save").PerformClick()
                   Button(bar, "ToolStripButton_Close").PerformClick()
               End Sub)
        Assert.Equal(New String() {"Save", "Close"}, raised)
    End Sub
End Class
