Imports System.Drawing
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

Public Class TerminalTests
    ''' <summary>
    ''' Status text expected after opening the device port with default settings; the spacing has to
    ''' match character for character.
    ''' </summary>
    Private Const OpenStatus As String = Terminal.DevicePort & " : 115200  Data Bits: 8    Parity: None  Stop Bits: One  Flow Control: None"

    ''' <summary>
    ''' While the port is open, only sending and disconnecting are allowed. Reconnecting, changing
    ''' settings and saving stay disabled until the port closes.
    ''' </summary>
    Private Shared Sub AssertOpened(ByVal window As DrareNix.Form1)
        Assert.True(window.SPort.IsOpen)
        Assert.Equal(OpenStatus, window.txtStatus.Text)
        Assert.True(window.btnSend.Enabled)
        Assert.True(window.btnDisconnect.Enabled)
        Assert.False(window.btnReConnect.Enabled)
        Assert.False(window.btnCOMSettings.Enabled)
        Assert.False(window.btnSaveReceive.Enabled)
    End Sub

    <Fact>
    Public Sub ChoosingAPortOpensIt()
        Terminal.Run(
            Sub(window)
                ' A name with no device behind it makes the open fail. The status then starts with
                ' the error prefix, Send stays off and the settings stay reachable.
                window.cmbComPorts.Items.Add("/dev/ttyUSB-none")
                window.cmbComPorts.SelectedItem = "/dev/ttyUSB-none"
                Assert.StartsWith("Error Opening Port! ", window.txtStatus.Text)
                Assert.False(window.btnSend.Enabled)
                Assert.True(window.btnCOMSettings.Enabled)

                window.cmbComPorts.SelectedItem = Terminal.DevicePort
                AssertOpened(window)
            End Sub)
    End Sub

    <Fact>
    Public Sub LinesAreSentWithCrLf()
        Terminal.Run(
            Sub(window)
                Using far As SerialPort = Terminal.OpenFarEnd()
                    ' A Return key press on the transmit box sends just as the Send button does.
                    ' With no port open, it only reports that in the status.
                    Dim enter As New KeyPressEventArgs(ChrW(Keys.Return))
                    window.txtTransmit.Text = "lost"
                    Terminal.Raise(window.txtTransmit, "OnKeyPress", enter)
                    Assert.Equal("Serial Port is Not Open", window.txtStatus.Text)

                    window.cmbComPorts.SelectedItem = Terminal.DevicePort
                    window.txtTransmit.Text = "first"
                    window.btnSend.PerformClick()
                    ' Each successful send empties the transmit box, whichever way it was
                    ' triggered.
                    Assert.Equal("", window.txtTransmit.Text)
                    window.txtTransmit.Text = "second"
                    Terminal.Raise(window.txtTransmit, "OnKeyPress", enter)
                    Assert.Equal("", window.txtTransmit.Text)

                    ' The far end has to receive both lines in order, each ended with CR LF, and
                    ' nothing from the "lost" attempt made before the port was open.
                    Assert.Equal("first" & vbCrLf & "second" & vbCrLf, Terminal.ReadUntil(far, "second" & vbCrLf))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceivedLinesAppearInTheDisplay()
        Terminal.Run(
            Sub(window)
                Using far As SerialPort = Terminal.OpenFarEnd()
                    window.cmbComPorts.SelectedItem = Terminal.DevicePort
                    ' Mono never raises DataReceived: a worker raises it as the Windows driver's event thread does.
                    Dim chars As SerialDataReceivedEventArgs = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {SerialData.Chars}, Nothing)
                    Dim driver As New Thread(
                        Sub()
                            For Each line As String In {"line one", "line two"}
                                far.Write(line & vbCrLf)
                                ' Waits until the bytes have reached the program's port before
                                ' raising the event, so that the handler finds data to read.
                                Do Until window.SPort.BytesToRead > 0
                                    Thread.Sleep(10)
                                Loop
                                Terminal.Raise(window.SPort, "OnDataReceived", chars)
                            Next
                        End Sub)
                    driver.Start()
                    ' The UI thread waits for the event thread, as Close does on Windows: the handler must not wait for it.
                    Assert.True(driver.Join(5000))
                    ' Messages are pumped until the second line shows, because the display update
                    ' may be posted to the UI thread rather than made directly.
                    Terminal.PumpUntil(Function() window.rtbInput.Text.Contains("line two"))
                    ' Taking only two lines ignores the empty line that follows the final CR LF.
                    Assert.Equal({"line one", "line two"}, window.rtbInput.Lines.Take(2))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectClosesAndReConnectReopens()
        Terminal.Run(
            Sub(window)
                window.cmbComPorts.SelectedItem = Terminal.DevicePort
                ' Disconnecting closes the port and turns on saving, reconnecting and settings,
                ' while Send and Disconnect go off.
                window.btnDisconnect.PerformClick()
                Assert.False(window.SPort.IsOpen)
                Assert.Equal("Port Closed - Use the drop down to open the COM port again", window.txtStatus.Text)
                Assert.True(window.btnSaveReceive.Enabled)
                Assert.False(window.btnSend.Enabled)
                Assert.False(window.btnDisconnect.Enabled)
                Assert.True(window.btnReConnect.Enabled)
                Assert.True(window.btnCOMSettings.Enabled)

                ' Reconnect has to reopen the same port with the same settings, giving exactly the
                ' opened state again.
                window.btnReConnect.PerformClick()
                AssertOpened(window)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAppendsTheDisplayToTheChosenFile()
        ' GetTempFileName creates the file, so it is deleted first to let the first save create
        ' it.
        Dim saved As String = Path.GetTempFileName()
        File.Delete(saved)
        Terminal.Run(
            Sub(window)
                window.rtbInput.Text = "alpha" & vbLf & "beta"
                ' The LF in the display is written out as the platform newline, with one also
                ' after the last line.
                Dim once As String = "alpha" & Environment.NewLine & "beta" & Environment.NewLine
                Terminal.AnswerSaveDialog(saved)
                window.btnSaveReceive.PerformClick()
                Assert.Equal(once, File.ReadAllText(saved))
                ' A second save to the same file appends a second copy. The helper confirms the
                ' replace prompt along the way.
                Terminal.AnswerSaveDialog(saved)
                window.btnSaveReceive.PerformClick()
                Assert.Equal(once & once, File.ReadAllText(saved))
                ' Cancelling the dialog writes nothing, so the file keeps exactly two copies.
                Terminal.AnswerSaveDialog(Nothing)
                window.btnSaveReceive.PerformClick()
                Assert.Equal(once & once, File.ReadAllText(saved))
            End Sub)
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheDisplay()
        Terminal.Run(
            Sub(window)
                window.rtbInput.Text = "received"
                window.btnClear.PerformClick()
                Assert.Equal("", window.rtbInput.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ButtonsTurnCyanUnderTheMouse()
        Terminal.Run(
            Sub(window)
                ' For each button: entering turns it cyan, leaving makes it transparent, and
                ' hovering turns it cyan again.
                For Each button As Button In {window.btnCOMSettings, window.btnClear, window.btnDisconnect, window.btnReConnect, window.btnSaveReceive, window.btnSend}
                    Terminal.Raise(button, "OnMouseEnter", EventArgs.Empty)
                    Assert.Equal(Color.Cyan, button.BackColor)
                    Terminal.Raise(button, "OnMouseLeave", EventArgs.Empty)
                    Assert.Equal(Color.Transparent, button.BackColor)
                    Terminal.Raise(button, "OnMouseHover", EventArgs.Empty)
                    Assert.Equal(Color.Cyan, button.BackColor)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub LogoClickAsksCmdToOpenThePage()
        Dim log As String = Path.GetTempFileName()
        ' The variable is set before the window starts. The test expects the logo click to run a
        ' command whose line then lands in this file.
        Environment.SetEnvironmentVariable("DRARENIX_CMD_LOG", log)
        Terminal.Run(
            Sub(window)
                Terminal.Raise(window.PictureBox1, "OnClick", EventArgs.Empty)
                ' The command's output appears only after it has run, so messages are pumped until
                ' the file is no longer empty.
                Terminal.PumpUntil(Function() File.ReadAllText(log) <> "")
                Assert.Equal("cmd /c start microsoft-edge:https://www.ixnorel.example" & vbLf, File.ReadAllText(log))
            End Sub)
        File.Delete(log)
    End Sub
End Class
