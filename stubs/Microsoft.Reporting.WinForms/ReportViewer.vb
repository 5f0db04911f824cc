' Stand-in for the ReportViewer renderer (Microsoft.Reporting.WinForms), which no package registry
' serves here. It keeps what the chart window hands it (data sources, report path, parameters) and
' raises RenderingBegin then RenderingComplete on RefreshReport; it draws no report.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class ReportDataSource
    Public Property Name As String
    Public Property Value As Object

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String, ByVal value As Object)
        Me.Name = name
        Me.Value = value
    End Sub
End Class

Public Class ReportParameter
    Public Property Name As String
    Public Property Value As String

    Public Sub New(ByVal name As String, ByVal value As String)
        Me.Name = name
        Me.Value = value
    End Sub
End Class

Public Class LocalReport
    Public ReadOnly Property DataSources As New ObjectModel.Collection(Of ReportDataSource)
    Public ReadOnly Property Parameters As New List(Of ReportParameter)
    Public Property ReportEmbeddedResource As String
    Public Property ReportPath As String
    Public Property DisplayName As String

    Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
        Me.Parameters.Clear()
        Me.Parameters.AddRange(parameters)
    End Sub
End Class

Public Class RenderingCompleteEventArgs
    Inherits EventArgs
End Class

Public Class ReportViewer
    Inherits Control

    Public Event RenderingBegin As CancelEventHandler
    Public Event RenderingComplete(ByVal sender As Object, ByVal e As RenderingCompleteEventArgs)

    Public Property LocalReport As New LocalReport
    Public Property BorderStyle As BorderStyle
    Public Property IsDocumentMapWidthFixed As Boolean
    Public Property ShowBackButton As Boolean
    Public Property ShowContextMenu As Boolean
    Public Property ShowCredentialPrompts As Boolean
    Public Property ShowDocumentMapButton As Boolean
    Public Property ShowFindControls As Boolean
    Public Property ShowPageNavigationControls As Boolean
    Public Property ShowParameterPrompts As Boolean
    Public Property ShowProgress As Boolean
    Public Property ShowPromptAreaButton As Boolean
    Public Property ShowRefreshButton As Boolean
    Public Property ShowStopButton As Boolean
    Public Property ShowToolBar As Boolean

    ''' <summary>Drops the report definition, its data sources and parameters.</summary>
    Public Sub Reset()
        LocalReport = New LocalReport
    End Sub

    ''' <summary>
    ''' RefreshReport raises RenderingBegin and then RenderingComplete at once on the calling
    ''' thread, ignores any Cancel set in RenderingBegin and draws nothing, whereas the real viewer
    ''' processes the report before it signals completion.
    ''' </summary>
    Public Sub RefreshReport()
        RaiseEvent RenderingBegin(Me, New CancelEventArgs)
        RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
    End Sub
End Class
