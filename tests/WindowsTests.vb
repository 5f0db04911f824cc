Imports System.IO
Imports easyTradeTool

''' <summary>The rest of the main window's commands: configuration, code list, help, browser.</summary>
Public Class WindowsTests

    Private Shared Sub Command(ByVal bar As UserControl, ByVal name As String)
        ' The bar's first child is its ToolStrip, and items are found by name. Pumping lets the
        ' events the click queued run.
        CType(bar.Controls(0), ToolStrip).Items(name).PerformClick()
        Ui.Pump()
    End Sub

    <Fact>
    Public Sub Configuration_ShowsTheSettings_AndSaveKeepsTheEditsForTheNextStart()
        Ui.Run(Sub()
                   ' Start writes the registered settings, which the form then shows.
                   Setup.Start()
                   Dim config As frmConfiguration = Global.My.MyProject.Forms.frmConfiguration
                   config.Show()
                   Ui.Pump()
                   Assert.Equal("TEST", config.txtSerial.Text)
                   Assert.Equal(New Date(2026, 6, 1), config.DateTimePicker.Value.Date)
                   Assert.Equal(New Date(2099, 12, 31), config.DateTimePickerLimite.Value.Date)
                   ' The limit date is shown but cannot be edited.
                   Assert.False(config.DateTimePickerLimite.Enabled)
                   Assert.True(config.RadioButton_TXT.Checked)
                   ' Save stays disabled until something is edited, and is enabled after the edits
                   ' below.
                   Assert.False(config.UserCmdEditarSoGrava1.GravarEnabled)
                   config.RadioButton_CSV.Checked = True
                   config.DateTimePicker.Value = New Date(2026, 3, 4)
                   config.txtURL.Text = "http://127.0.0.1:8765/other?s="
                   Assert.True(config.UserCmdEditarSoGrava1.GravarEnabled)
                   Command(config.UserCmdEditarSoGrava1, "ToolStripButton_Save")
                   Command(config.UserCmdEditarSoGrava1, "ToolStripButton_Close")
                   Assert.True(config.IsDisposed)
               End Sub)
        ' The settings are read back from myConfig.rps by a fresh Users, as at the next start. The
        ' date is saved as day-month-year text.
        Dim saved As Users = Setup.ReadConfig()
        Assert.Equal(New String() {"True", "False", "04-03-2026", "http://127.0.0.1:8765/other?s=", "TEST"},
                     New String() {saved.ReadFromCSV, saved.ReadFromTXT, saved.DownloadDate, saved.UrlDownloadQuotes, saved.SerialNumber})
    End Sub

    <Fact>
    Public Sub CodeList_OpensTheShippedEmptyList_EditSave_AndCloseWithChangesSavesTheSameList()
        Dim afterSave As String() = Nothing
        Ui.Run(Sub()
                   Setup.Start()
                   ' The working folder holds the shipped myListCod.txt, which is empty.
                   Dim list As CodeListView = Global.My.MyProject.Forms.CodeListView
                   list.Show()
                   Ui.Pump()
                   Assert.Equal("", list.TextBox1.Text)
                   Assert.False(list.UserCmdEditarSoGrava1.GravarEnabled)
                   list.TextBox1.Text = "Alpha;AAA" & vbCrLf & "Gamma;CCC"
                   ' Save writes one file line per text-box line.
                   Command(list.UserCmdEditarSoGrava1, "ToolStripButton_Save")
                   afterSave = File.ReadAllLines("myListCod.txt")
                   list.TextBox1.AppendText(vbCrLf & "Beta;BBB")
                   ' Yes answers the save prompt shown when closing with unsaved edits, so the
                   ' close writes the file.
                   Ui.Answer = DialogResult.Yes
                   Command(list.UserCmdEditarSoGrava1, "ToolStripButton_Close")
                   Assert.True(list.IsDisposed)
               End Sub)
        Assert.Equal(New String() {"Alpha;AAA", "Gamma;CCC"}, afterSave)
        Assert.Equal(New String() {"Did you want to save?"}, Ui.Messages)
        Assert.Equal(New String() {"Alpha;AAA", "Gamma;CCC", "Beta;BBB"}, File.ReadAllLines("myListCod.txt"))
    End Sub

    <Fact>
    Public Sub HelpShowsTheProgram_AndTheBrowserOpens()
        Dim lines As String() = Nothing
        Ui.Run(Sub()
                   ' Help and the browser need no prepared folder, so Setup.Start is not called.
                   Dim help As HelpBox = Global.My.MyProject.Forms.HelpBox
                   help.Show()
                   Dim browser As New myBrowserView
                   browser.Show()
                   Ui.Pump()
                   lines = help.TextBoxHelp.Lines
                   Assert.True(browser.Visible)
               End Sub)
        Assert.Equal(New String() {"easyTradeTool v1.2.2.0", "System of Decision Support for Market Trends", "Copyright 2009-2010"}, lines)
    End Sub
End Class
