Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test against the main window that the program's start makes, on a UI thread of its own,
''' with the serial device stand-in's pseudo-terminal as the port.
''' </summary>
Friend Class Terminal
    ' The program's start, asked for the main window it makes.
    Private Class Start
        Inherits DrareNix.My.MyApplication

        Public Function MainWindow() As DrareNix.Form1
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Public Const DevicePort As String = "/dev/ttyUSB-stub"
    Public Const FarEnd As String = "/tmp/drarenix-far"

    ' Each test thread has its own default instance, so each test gets a new main window.
    Public Shared Sub Run(ByVal test As Action(Of DrareNix.Form1))
        Dim failure As Exception = Nothing
        Dim ui As New Thread(
            Sub()
                Dim window As DrareNix.Form1 = New Start().MainWindow()
                Try
                    window.Show()
                    Application.DoEvents()
                    test(window)
                Catch ex As Exception
                    failure = ex
                Finally
                    window.SPort.Close()
                    window.Close()
                End Try
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Opens the far end of the device stand-in, with nothing left waiting in it.
    Public Shared Function OpenFarEnd() As SerialPort
        Dim far As New SerialPort(FarEnd)
        far.Open()
        far.DiscardInBuffer()
        Return far
    End Function

    ' Reads what the program sent to the far end, up to the given ending.
    Public Shared Function ReadUntil(ByVal far As SerialPort, ByVal ending As String) As String
        Dim received As String = ""
        PumpUntil(Function()
                      If far.BytesToRead > 0 Then received &= far.ReadExisting()
                      Return received.EndsWith(ending)
                  End Function)
        Return received
    End Function

    ' Lets the UI thread handle its messages until done, or five seconds.
    Public Shared Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(5)
        Do Until done() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    ' Answers the save dialog once it is open, as a user would: types fileName and presses Save,
    ' and OK when asked to replace the file; with no fileName it presses Cancel.
    Public Shared Sub AnswerSaveDialog(ByVal fileName As String)
        Dim clock As New System.Windows.Forms.Timer With {.Interval = 200}
        Dim saveDialog As Form = Nothing
        AddHandler clock.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                clock.Stop()
                ' Done once the dialog has closed, or shows again for another save.
                If TypeOf dialog Is DrareNix.Form1 OrElse dialog Is saveDialog Then Return
                If saveDialog Is Nothing Then
                    saveDialog = dialog
                    If fileName IsNot Nothing Then dialog.ActiveControl.Text = fileName
                End If
                Dim answer As IButtonControl = If(fileName Is Nothing, dialog.CancelButton, dialog.AcceptButton)
                dialog.BeginInvoke(New Action(AddressOf answer.PerformClick))
                clock.Start()
            End Sub
        clock.Start()
    End Sub

    ' Raises an event as Windows Forms does for a user's action (e.g. a control's OnMouseEnter), or
    ' as the serial driver does (a port's OnDataReceived).
    Public Shared Sub Raise(ByVal source As Object, ByVal onEvent As String, ByVal e As EventArgs)
        source.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing).Invoke(source, New Object() {e})
    End Sub
End Class
