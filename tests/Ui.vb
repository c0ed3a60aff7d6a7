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

    ''' <summary>What the receive box held when the main window had loaded.</summary>
    Public StartupText As String

    ''' <summary>The main window as My.Application makes it: the default instance, shown.</summary>
    Public Function MainForm() As sendAutoParity
        Dim f As sendAutoParity = Global.obtaLia.My.MyProject.Forms.sendAutoParity
        If Not f.Visible Then
            If StartupText Is Nothing Then IO.File.Delete(IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "obtaLiaConfig.ini"))
            f.Show()
            ' Load's update check (th1) hands its result to this thread: let it finish here.
            Dim th1 As Thread = CType(GetType(sendAutoParity).GetField("th1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Thread)
            WaitFor(Function() Not th1.IsAlive, 15000)
            StartupText = f.txtDisplay.Text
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
        WhileTicking(Sub(timer)
                         For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                             If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                                 Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                 seen.Add(box.Text & "|" & CStr(text.GetValue(box)))
                                 box.DialogResult = answer
                             End If
                         Next
                     End Sub, Sub()
                                  action()
                                  Pump(200)
                              End Sub)
        Return seen
    End Function

    ''' <summary>A right click on control: its menu opens with the control as its source.</summary>
    Public Sub RightClick(ByVal control As Control)
        CallHidden(GetType(ContextMenuStrip), "SetSourceControl", control.ContextMenuStrip, control)
        control.ContextMenuStrip.Show(control, Point.Empty)
    End Sub

    ''' <summary>Raises the serial receive handler from a worker thread, as the port's own thread would.</summary>
    Public Sub RaiseSerialReceive(ByVal f As sendAutoParity)
        Dim worker As New Thread(Sub() f.MySerialPorts_DataReceived(Nothing, Nothing))
        worker.Start()
        WaitFor(Function() Not worker.IsAlive)
    End Sub

    ''' <summary>Chooses the virtual port in COM口 and opens it; returns the device's end, open.</summary>
    Public Function OpenVirtualPort(ByVal f As sendAutoParity) As IO.Ports.SerialPort
        f.cbxComName.SelectedItem = "/dev/ttyUSB9"
        If f.btnOpenSerialPort.Text = "打开串口" Then Click(f.btnOpenSerialPort)
        Dim device As New IO.Ports.SerialPort("/dev/obtaLia-device", 9600)
        device.Open()
        device.DiscardInBuffer()
        Return device
    End Function

    ''' <summary>Everything the device's end has received within ms, as hex "01-02-FF".</summary>
    Public Function DeviceReads(ByVal device As IO.Ports.SerialPort, Optional ByVal ms As Integer = 300) As String
        Pump(ms)
        Dim bytes(device.BytesToRead - 1) As Byte
        If bytes.Length > 0 Then device.Read(bytes, 0, bytes.Length)
        Return BitConverter.ToString(bytes)
    End Function

    ''' <summary>Bytes arrive at the program's end of the port and its receive handler runs.</summary>
    Public Sub DeviceSends(ByVal f As sendAutoParity, ByVal device As IO.Ports.SerialPort, ByVal ParamArray bytes() As Byte)
        device.Write(bytes, 0, bytes.Length)
        Pump(50)
        RaiseSerialReceive(f)
    End Sub

    ''' <summary>Brings the tab pages that hold control to the front, as a user does before using it.</summary>
    Public Sub ShowTab(ByVal control As Control)
        Dim c As Control = control
        While c.Parent IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        End While
    End Sub

    ''' <summary>Clicks button; one the designer keeps hidden (the 校验 buttons) gets its Click raised.</summary>
    Public Sub Click(ByVal button As Button)
        ShowTab(button)
        If button.Visible Then
            button.PerformClick()
        Else
            CallHidden(GetType(Button), "OnClick", button, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>Runs trigger, which opens a modal window named formName; handle works in it and closes it.</summary>
    Public Sub OnDialog(ByVal formName As String, ByVal handle As Action(Of Form), ByVal trigger As Action)
        Dim failure As Exception = Nothing
        WhileTicking(Sub(timer)
                         Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Name = formName AndAlso x.Visible)
                         If dialog Is Nothing Then Return
                         timer.Stop()
                         Try
                             handle(dialog)
                         Catch ex As Exception
                             failure = ex
                             dialog.Close()
                         End Try
                     End Sub, trigger)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>A click on the content of a grid cell, such as a row's button.</summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        CallHidden(GetType(DataGridView), "OnCellContentClick", grid, New DataGridViewCellEventArgs(column, row))
    End Sub

    ''' <summary>A key pressed in the window (KeyPreview passes it to the form first).</summary>
    Public Sub Key(ByVal f As Form, ByVal keyData As Keys)
        CallHidden(GetType(Control), "OnKeyDown", f, New KeyEventArgs(keyData))
    End Sub

    ''' <summary>Runs trigger, which shows dialog; the user types path into it and confirms.</summary>
    Public Sub ChooseFile(ByVal dialog As FileDialog, ByVal path As String, ByVal trigger As Action)
        Dim field As Func(Of String, Object) = Function(name) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        WhileTicking(Sub(timer)
                         Dim form As Form = CType(field("form"), Form)
                         If form Is Nothing OrElse Not form.Visible Then Return
                         timer.Stop()
                         CType(field("fileNameComboBox"), ComboBox).Text = path
                         CType(field("openSaveButton"), Button).PerformClick()
                     End Sub, trigger)
    End Sub

    ''' <summary>Runs trigger while tick runs every 50 ms on this thread, also inside any modal window trigger opens.</summary>
    Private Sub WhileTicking(ByVal tick As Action(Of System.Windows.Forms.Timer), ByVal trigger As Action)
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() tick(timer)
            timer.Start()
            Try
                trigger()
            Finally
                timer.Stop()
            End Try
        End Using
    End Sub

    ''' <summary>Calls the protected or internal method name, declared by owner, on target, as the framework would.</summary>
    Public Sub CallHidden(ByVal owner As Type, ByVal name As String, ByVal target As Object, ByVal ParamArray args() As Object)
        owner.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub
End Module
