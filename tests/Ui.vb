Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one UI thread, the way the program runs (its default form instances belong
''' to the thread that made them), and answers the modal windows the program opens meanwhile.
''' </summary>
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread

    ''' <summary>Texts of the message boxes shown while the last body ran.</summary>
    Public ReadOnly Property Messages As New List(Of String)
    ''' <summary>How the next message boxes are answered.</summary>
    Public Property Answer As DialogResult = DialogResult.OK
    Private ReadOnly onForm As New Dictionary(Of Type, Action(Of Form))

    ''' <summary>Runs act on the first shown form of type T, once.</summary>
    Public Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        onForm(GetType(T)) = Sub(f) act(CType(f, T))
    End Sub

    Public Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                                      AddHandler timer.Tick, AddressOf Answer_Tick
                                      timer.Start()
                                      For Each a As Action In work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
        End If
        Messages.Clear()
        Answer = DialogResult.OK
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         Setup.CloseWindows()
                         onForm.Clear()
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Throw New Exception("UI test body failed", failure)
    End Sub

    ''' <summary>Lets the form events queued so far run.</summary>
    Public Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private Sub Answer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = Answer
            ElseIf onForm.ContainsKey(f.GetType()) Then
                Dim act As Action(Of Form) = onForm(f.GetType())
                onForm.Remove(f.GetType())
                f.BeginInvoke(act, f)
            End If
        Next
    End Sub
End Module
