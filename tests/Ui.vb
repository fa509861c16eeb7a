Imports System.IO
Imports System.Threading
Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one WinForms thread, closes message boxes as they open (recording their
''' text and answering them with the next queued answer, else OK/Yes), and waits for workers.
''' </summary>
Public Module Ui
    Private uiThread As Thread
    Private host As Control
    Private ReadOnly ready As New ManualResetEvent(False)
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)

    Private Sub Start()
        If uiThread IsNot Nothing Then Return
        uiThread = New Thread(Sub()
                                  host = New Control()
                                  host.CreateControl()
                                  Dim handle = host.Handle
                                  Dim timer As New Windows.Forms.Timer With {.Interval = 30}
                                  AddHandler timer.Tick, AddressOf CloseBoxes
                                  timer.Start()
                                  ready.Set()
                                  Application.Run()
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the action on the UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal action As Action)
        Start()
        Dim err As ExceptionDispatchInfo = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              err = ExceptionDispatchInfo.Capture(ex)
                                          End Try
                                      End Sub))
        If err IsNot Nothing Then err.Throw()
    End Sub

    ''' <summary>Pumps messages until the condition holds (on the UI thread).</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit = Date.Now.AddSeconds(seconds)
        While Not condition()
            If Date.Now > limit Then Throw New TimeoutException("condition not reached")
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Pumps messages for a while, so timers and workers' completions run.</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 200)
        Dim limit = Date.Now.AddMilliseconds(ms)
        While Date.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
            Dim answer = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            f.DialogResult = answer
            f.Close()
        Next
    End Sub
End Module
