Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread, where the program's My.Forms default instances live, and
''' pumps that thread's messages while a test waits.
''' </summary>
Public Module Ui
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private uiThread As Thread

    Public Sub Run(ByVal body As Action)
        SyncLock jobs
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each job As Action In jobs.GetConsumingEnumerable()
                                              job()
                                          Next
                                      End Sub) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            jobs.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The main window as My.Application makes it: the default instance, shown.</summary>
    Public Function MainForm() As sendAutoParity
        Dim f As sendAutoParity = Global.obtaLia.My.MyProject.Forms.sendAutoParity
        If Not f.Visible Then
            f.Show()
            ' Load's update check (th1) hands its result to this thread: let it finish here.
            Dim th1 As Thread = CType(GetType(sendAutoParity).GetField("th1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Thread)
            WaitFor(Function() Not th1.IsAlive, 15000)
        End If
        Return f
    End Function

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal timeoutMs As Integer = 5000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(timeoutMs)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(5)
        Loop While Date.Now < until
        Return condition()
    End Function

    ''' <summary>
    ''' Runs action, answering every message box it opens with answer; returns "caption|text" of each.
    ''' </summary>
    Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                                           Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           seen.Add(box.Text & "|" & CStr(text.GetValue(box)))
                                           box.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
            Pump(200)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>A right click on control: its menu opens with the control as its source.</summary>
    Public Sub RightClick(ByVal control As Control)
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control.ContextMenuStrip, New Object() {control})
        control.ContextMenuStrip.Show(control, Point.Empty)
    End Sub

    ''' <summary>Raises the serial receive handler from a worker thread, as the port's own thread would.</summary>
    Public Sub RaiseSerialReceive(ByVal f As sendAutoParity)
        Dim worker As New Thread(Sub() f.MySerialPorts_DataRecived(Nothing, Nothing))
        worker.Start()
        WaitFor(Function() Not worker.IsAlive)
    End Sub
End Module
