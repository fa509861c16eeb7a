Imports System.IO
Imports System.Threading
Imports System.Reflection
Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one WinForms thread, closes message boxes as they open (recording their
''' text and answering them with the next queued answer, else OK/Yes), answers file and folder
''' dialogs with the next queued path (else Cancel), and waits for workers.
''' </summary>
Public Module Ui
    Private uiThread As Thread
    Private host As Control
    Private ReadOnly ready As New ManualResetEvent(False)
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Files As New Queue(Of String)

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

    ''' <summary>Raises a control's event as the user's key or mouse would (its protected On... method).</summary>
    Public Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, Hidden, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "DialogForm" Then ChooseFile(f)
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim field = f.GetType().GetField("msgbox_text", Hidden)
            Messages.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
            Dim yesNo = f.Controls.OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "") = "Yes")
            f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), If(yesNo, DialogResult.Yes, DialogResult.OK))
            f.Close()
        Next
    End Sub

    ' The file or folder dialog takes the queued path as the one the user chose.
    Private Sub ChooseFile(ByVal f As Form)
        Dim owner = f.GetType().GetField("owner", Hidden).GetValue(f)
        If Files.Count = 0 Then
            f.DialogResult = DialogResult.Cancel
            f.Close()
        ElseIf TypeOf owner Is FolderBrowserDialog Then
            owner.GetType().GetField("selectedPath", Hidden).SetValue(owner, Files.Dequeue())
            f.DialogResult = DialogResult.OK
            f.Close()
        Else
            GetType(FileDialog).GetField("fileNames", Hidden).SetValue(owner, New String() {Files.Dequeue()})
            GetType(FileDialog).GetField("disable_form_closed_event", Hidden).SetValue(owner, True)
            f.DialogResult = DialogResult.OK
            f.Close()
        End If
    End Sub
End Module
