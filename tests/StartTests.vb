Imports System.IO
Imports easyTradeTool

''' <summary>The program's start, as a user starts it: the main window's load and its licence flow.</summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRun_OpensRegisterDialog_RefusesWrongSerial_AndCancelEndsTheProgram()
        Dim main As v8 = Nothing
        Dim registerCode As String = Nothing
        Ui.Run(Sub()
                   Setup.NewFolder()
                   ' This copies the myConfig.rps shipped beside the program, which starts the
                   ' program on the unregistered path.
                   File.Copy(Path.Combine(Setup.Output, "myConfig.rps"), "myConfig.rps")
                   ' The handler is set before Show because the register dialog opens during the
                   ' main window's load.
                   Ui.WhenShown(Of im30i399)(Sub(dialog)
                                                 registerCode = dialog.txtRegisterCode.Text
                                                 dialog.txtSerialNumber.Text = registerCode & "T" & "0000"
                                                 dialog.ButtonConfirm.PerformClick()
                                                 ' After Confirm refuses the made-up serial, Cancel
                                                 ' ends the program, which disposes the main window.
                                                 dialog.ButtonCancel.PerformClick()
                                             End Sub)
                   main = Setup.MainWindow
                   main.Show()
                   Ui.Pump()
               End Sub)
        Assert.False(String.IsNullOrEmpty(registerCode))
        Assert.Equal(New String() {"Invalid Serial Number"}, Ui.Messages)
        Assert.True(main.IsDisposed)
        ' A refused registration leaves the install date at "0".
        Assert.Equal("0", Setup.ReadConfig().InstallDate)
    End Sub

    ''' <summary>Starts the program on the given settings and tells whether its main window ended.</summary>
    Private Shared Function StartEnds(ByVal config As IEnumerable(Of String)) As Boolean
        Dim main As v8 = Nothing
        Ui.Run(Sub()
                   Setup.NewFolder()
                   Setup.WriteConfig(config)
                   main = Setup.MainWindow
                   main.Show()
                   Ui.Pump()
               End Sub)
        ' CloseWindows spares the main window, so disposal here means the program closed it
        ' itself.
        Return main.IsDisposed
    End Function

    <Fact>
    Public Sub BlockedLicence_DoesNotReachTheWorkingWindow()
        ' An install date of "2" marks a blocked licence, so the start ends.
        Assert.True(StartEnds(Setup.Registered.Select(Function(l) If(l.StartsWith("DataInstalacao|"), "DataInstalacao|2", l))))
        Assert.Equal("2", Setup.ReadConfig().InstallDate)
    End Sub

    <Fact>
    Public Sub SerialOfAnotherMachine_IsBlockedAtStart()
        Assert.True(StartEnds(Setup.Registered))
        ' The serial does not match this machine, and the blocked start writes "2" over the
        ' install date.
        Assert.Equal("2", Setup.ReadConfig().InstallDate)
    End Sub
End Class
