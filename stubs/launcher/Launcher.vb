' Stand-in for the Windows serial driver's event thread. Mono's SerialPort never raises
' DataReceived, so this launcher runs DrareNix's own entry point and, on a thread of its own,
' raises the open port's DataReceived through SerialPort's internal OnDataReceived whenever
' bytes are waiting. The program's own handler does the reading and the display.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

Module Launcher
    <STAThread()>
    Sub Main(ByVal args As String())
        Dim driver As New Thread(AddressOf RaiseDataReceived)
        driver.IsBackground = True
        driver.Start()
        GetType(DrareNix.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {args})
    End Sub

    Private Sub RaiseDataReceived()
        Dim onDataReceived As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {SerialData.Chars}, Nothing)
        Do
            Thread.Sleep(20)
            Try
                For Each window As DrareNix.Form1 In Application.OpenForms.OfType(Of DrareNix.Form1)().ToArray()
                    If window.SPort.IsOpen AndAlso window.SPort.BytesToRead > 0 Then onDataReceived.Invoke(window.SPort, New Object() {chars})
                Next
            Catch ex As Exception
                ' The port was closed or the window went away between the check and the read.
            End Try
        Loop
    End Sub
End Module
