' Stand-in for the host's part that Mono lacks (see README): Mono's SerialPort never raises
' DataReceived, and Mono's TextBox shows a menu of its own (ContextMenuInternal) before its
' ContextMenuStrip. This launcher runs obtaLia.exe in an AppDomain of its own, where obtaLia stays
' the entry assembly (My.Application.Info), with a background thread that, every 10 ms, raises
' DataReceived for each open port of an open form that has bytes to read, and drops the own menu
' of each TextBox that has a ContextMenuStrip.
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Module MonoHost
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Sub Main(ByVal args() As String)
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim setup As New AppDomainSetup With {.ApplicationBase = folder, .ConfigurationFile = Path.Combine(folder, "obtaLia.exe.config")}
        Dim domain As AppDomain = AppDomain.CreateDomain("obtaLia", Nothing, setup)
        domain.DoCallBack(AddressOf StartWatching)
        domain.ExecuteAssembly(Path.Combine(folder, "obtaLia.exe"), args)
    End Sub

    Private Sub StartWatching()
        Dim watcher As New Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
    End Sub

    Private Sub Watch()
        Dim raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", Hidden, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars As Object = GetType(SerialDataReceivedEventArgs).GetConstructor(Hidden, Nothing, {GetType(SerialData)}, Nothing).Invoke({SerialData.Chars})
        ' A TextBox's ContextMenuInternal reads its own menu as Nothing, so the field behind it is
        ' read and cleared.
        Dim ownMenu As FieldInfo = GetType(Control).GetField("context_menu", Hidden)
        Do
            Thread.Sleep(10)
            Try
                For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    For Each field As FieldInfo In form.GetType().GetFields(Hidden Or BindingFlags.Public).Where(Function(x) x.FieldType Is GetType(SerialPort))
                        Dim port As SerialPort = CType(field.GetValue(form), SerialPort)
                        ' Synchronous, so the next event waits for the handler, as with .NET's event thread.
                        If port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0 Then raise.Invoke(port, {chars})
                    Next
                    For Each box As TextBox In TextBoxes(form)
                        If box.ContextMenuStrip IsNot Nothing AndAlso ownMenu.GetValue(box) IsNot Nothing Then
                            form.BeginInvoke(New Action(Sub() ownMenu.SetValue(box, Nothing)))
                        End If
                    Next
                Next
            Catch
                ' A form closing or a port closed between the checks: this pass is skipped.
            End Try
        Loop
    End Sub

    Private Iterator Function TextBoxes(ByVal parent As Control) As IEnumerable(Of TextBox)
        For Each child As Control In parent.Controls
            If TypeOf child Is TextBox Then Yield CType(child, TextBox)
            For Each box As TextBox In TextBoxes(child)
                Yield box
            Next
        Next
    End Function
End Module
