' Lets the user pick codes from a checked list and a date range, then passes both to getDataCSV or
' getDataTXT on v8.yw92y19.Quotes. On load, the list is filled from the first field of each
' CodeListFile line or from every other SampleCodes entry, and the start date is seeded from
' DownloadDate. Saving rebuilds the chosen entries in the list's order and makes the matching
' call. Quotes.ProgressChanged feeds DownloadProgress, which sizes and advances the bar. The
' check-all box and list clicks decide whether saving is enabled.
Namespace easyTradeTool
Public Class Downloads

    Private Sub Downloads_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ControlBox = False
        Me.UserCmdEditarSoGrava1.MostraBotaoAdd = False
        Me.UserCmdEditarSoGrava1.MostraBotaoReceive = False
        Me.UserCmdEditarSoGrava1.MostraBotaoSend = False
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPrint = False
        Me.UserCmdEditarSoGrava1.MostraBotaoPreview = False
        Me.UserCmdEditarSoGrava1.MostraBotaoRefresh = False

        Me.Cursor = Cursors.WaitCursor
        ' The relative path resolves against the process's current directory.
        If Not System.IO.Directory.Exists("Dados") Then
            System.IO.Directory.CreateDirectory("Dados")
        End If

        ' When both flags are set, the CSV branch wins.
        If v8.yw92y19.kv39k9.ReadFromCSV = True Then

            Dim l As New List(Of String)

            ' An empty file is created so the load below has something to read; the list then
            ' stays empty.
            If Not System.IO.File.Exists(v8.yw92y19.kv39k9.CodeListFile) Then
                Dim dd As System.IO.StreamWriter
                dd = New System.IO.StreamWriter(v8.yw92y19.kv39k9.CodeListFile)
                dd.Close()
            End If

            Dim b1 As Boolean
            l = Helpers.LoadTextFile(v8.yw92y19.kv39k9.CodeListFile, b1)

            For i As Integer = 0 To l.Count - 1
                CheckedListBox1.Items.Add(l(i).Split(";")(0))
            Next

        ElseIf v8.yw92y19.kv39k9.ReadFromTXT = True Then

            v8.yw92y19.Quotes.GetWeightsAndSymbols()
            ' Entries alternate, so Step 2 keeps indices 0, 2, 4 and so on: "A;1;B;2" yields A and
            ' B. Empty pieces, such as after a trailing ";", are skipped.
            For i As Integer = 0 To v8.yw92y19.kv39k9.SampleCodes.Split(";").Length - 1 Step 2
                Dim a As String
                a = v8.yw92y19.kv39k9.SampleCodes.Split(";")(i)
                If Not a = "" Then
                    CheckedListBox1.Items.Add(a)
                End If
            Next

        End If

        AddHandler v8.yw92y19.Quotes.ProgressChanged, AddressOf DownloadProgress
        Me.Cursor = Cursors.Default

        ' DownloadProgress steps the bar through this 0 to 100 range.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0

        If Not v8.yw92y19.kv39k9.DownloadDate = "" Then
            Dim data As DateTime = myBLL.BLL_Funcoes.ConverteData(v8.yw92y19.kv39k9.DownloadDate)
            ' The stored date is used only if it lies strictly inside the pickers' bounds;
            ' otherwise the start falls back to six months ago.
            If data < Me.dtpDataAte.MaxDate And data > Me.dtpDataDe.MinDate Then
                Me.dtpDataDe.Value = data
            Else
                Me.dtpDataDe.Value = DateAdd(DateInterval.Month, -6, Today)
            End If
        Else
            ' With no stored date, the range starts 100 days before today.
            Me.dtpDataDe.Value = Today.AddDays(-100)
        End If
        Me.dtpDataAte.Value = Today

    End Sub

    Private Sub UserCmdEditarSoGrava1_Save() Handles UserCmdEditarSoGrava1.Save

        ' The array is sized to the checked count; with none checked, Dim a(-1) gives a
        ' zero-length array.
        Dim a(Me.CheckedListBox1.CheckedItems.Count - 1) As String

        ' Equal dates are rejected as well. The exit comes before the cursor or button state
        ' changes, so nothing needs restoring.
        If Me.dtpDataDe.Value >= Me.dtpDataAte.Value Then
            MsgBox("The final date must be greater than the initial date")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Me.ProgressBar1.Value = 0
        ' The command control stays disabled for the call and is re-enabled at the end.
        Me.UserCmdEditarSoGrava1.Enabled = False

        If v8.yw92y19.kv39k9.ReadFromCSV = True Then
            Dim l As New List(Of String)
            Dim x As Integer = 0
            l = Helpers.LoadTextFile(v8.yw92y19.kv39k9.CodeListFile, False)
            For i As Integer = 0 To l.Count - 1
                ' Matching walks the file lines once and relies on checked items keeping the file
                ' order, which Load gave the list. It ends once every checked item is matched, at
                ' once when none is checked.
                If x > CheckedListBox1.CheckedItems.Count - 1 Then
                    Exit For
                End If
                If Me.CheckedListBox1.CheckedItems.Item(x) = l(i).Split(";")(0) Then
                    a(x) = l(i)
                    x = x + 1
                End If
            Next

            ' In CSV mode, a holds whole file lines, not just codes.
            v8.yw92y19.Quotes.getDataCSV(a, Me.dtpDataDe.Value, Me.dtpDataAte.Value)
        ElseIf v8.yw92y19.kv39k9.ReadFromTXT = True Then
            For i As Integer = 0 To CheckedListBox1.CheckedItems.Count - 1
                a(i) = CheckedListBox1.CheckedItems.Item(i)
            Next

            v8.yw92y19.Quotes.getDataTXT(a, Me.dtpDataDe.Value, Me.dtpDataAte.Value)
        End If

        Me.Cursor = Cursors.Default
        Me.ProgressBar1.Value = 0
        ' Saving stays off after a run until the checks are changed again.
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        Me.UserCmdEditarSoGrava1.Enabled = True

    End Sub

    ''' <summary>
    ''' A positive stepSize only sets the step length. Otherwise a positive stepCount advances one
    ''' step: after stepSize 25, four such calls move the bar from 0 to 100.
    ''' </summary>
    Private Sub DownloadProgress(ByVal stepSize As Integer, ByVal stepCount As Integer)
        If stepSize > 0 Then
            Me.ProgressBar1.Step = stepSize
        Else
            If stepCount > 0 Then
                Me.ProgressBar1.PerformStep()
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim x As Integer = 0
        ' With an empty list, the loops never run and the save state is left unchanged.
        If Me.CheckBox1.Checked Then
            For x = 0 To Me.CheckedListBox1.Items.Count - 1
                Me.CheckedListBox1.SetItemChecked(x, True)
                Me.UserCmdEditarSoGrava1.GravarEnabled = True
            Next
        Else
            For x = 0 To Me.CheckedListBox1.Items.Count - 1
                Me.CheckedListBox1.SetItemChecked(x, False)
                Me.UserCmdEditarSoGrava1.GravarEnabled = False
            Next


        End If
    End Sub

    Private Sub UserCmdEditarSoGrava1_Close() Handles UserCmdEditarSoGrava1.Close
        Me.Close()
    End Sub

    Private Sub CheckedListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.Click
        Me.UserCmdEditarSoGrava1.GravarEnabled = False
        ' Saving is enabled only if a row is selected and at least one item is Checked;
        ' Indeterminate items do not count.
        Dim index As Integer = CheckedListBox1.SelectedIndex
        If Not index = -1 Then
            Dim item As CheckState
            For i As Integer = 0 To Me.CheckedListBox1.Items.Count - 1
                item = Me.CheckedListBox1.GetItemCheckState(i)
                If item = CheckState.Checked Then
                    Me.UserCmdEditarSoGrava1.GravarEnabled = True
                    Exit For
                End If
            Next
        End If


    End Sub

End Class
End Namespace
