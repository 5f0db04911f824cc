''' <summary>
''' Command bar of the edit windows. Only Save and Close raise events; the host window hides the
''' buttons it does not use and turns Save on while there are changes to keep.
''' </summary>
Public Class UserCmdEditarSoGrava

    ''' <summary>
    ''' Raised with no arguments, so the host decides from its own state what to save.
    ''' </summary>
    Public Event Save()
    Public Event Close()

    ''' <summary>
    ''' Each MostraBotao property reads and writes the button's Available flag. False takes the
    ''' button out of the strip's layout instead of greying it, and the getter reports the flag as
    ''' last set.
    ''' </summary>
    Public Property MostraBotaoAdd() As Boolean
        Get
            Return ToolStripButton_Add.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Add.Available = value
        End Set
    End Property

    Public Property MostraBotaoReceive() As Boolean
        Get
            Return ToolStripButton_Receive.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Receive.Available = value
        End Set
    End Property

    Public Property MostraBotaoSend() As Boolean
        Get
            Return ToolStripButton_Send.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Send.Available = value
        End Set
    End Property

    Public Property MostraBotaoSave() As Boolean
        Get
            Return ToolStripButton_Save.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Save.Available = value
        End Set
    End Property

    Public Property MostraBotaoPrint() As Boolean
        Get
            Return ToolStripButton_Print.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Print.Available = value
        End Set
    End Property

    Public Property MostraBotaoPreview() As Boolean
        Get
            Return ToolStripButton_Preview.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Preview.Available = value
        End Set
    End Property

    Public Property MostraBotaoRefresh() As Boolean
        Get
            Return ToolStripButton_Refresh.Available
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Refresh.Available = value
        End Set
    End Property

    ''' <summary>
    ''' This works on Enabled rather than Available, so with false the Save button stays on the
    ''' strip but greyed out. A disabled button raises no Click, so Save cannot be raised until this
    ''' is set back to true.
    ''' </summary>
    Public Property GravarEnabled() As Boolean
        Get
            Return ToolStripButton_Save.Enabled
        End Get
        Set(ByVal value As Boolean)
            ToolStripButton_Save.Enabled = value
        End Set
    End Property

    Private Sub ToolStripButton_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Save.Click
        RaiseEvent Save()
    End Sub

    ''' <summary>
    ''' Only forwards the click; closing the window is left to whatever handles Close.
    ''' </summary>
    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        RaiseEvent Close()
    End Sub

End Class
