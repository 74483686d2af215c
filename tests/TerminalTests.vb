Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

Public Class TerminalTests
    Private Const OpenStatus As String = Terminal.DevicePort & " : 115200  Data Bits: 8    Parity: None  Stop Bits: One  Flow Control: None"

    Private Shared Sub AssertOpenButtons(ByVal window As DrareNix.Form1)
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
                window.cmdComPorts.Items.Add("/dev/ttyUSB-none")
                window.cmdComPorts.SelectedItem = "/dev/ttyUSB-none"
                Assert.StartsWith("Error Opening Port! ", window.txtStatus.Text)
                Assert.False(window.btnSend.Enabled)
                Assert.True(window.btnCOMSettings.Enabled)

                window.cmdComPorts.SelectedItem = Terminal.DevicePort
                Assert.True(window.SPort.IsOpen)
                Assert.Equal(OpenStatus, window.txtStatus.Text)
                AssertOpenButtons(window)
            End Sub)
    End Sub

    <Fact>
    Public Sub LinesAreSentWithCrLf()
        Terminal.Run(
            Sub(window)
                Using far As SerialPort = Terminal.OpenFarEnd()
                    Dim enter As New KeyPressEventArgs(ChrW(Keys.Return))
                    window.txtTransmit.Text = "lost"
                    Terminal.Raise(window.txtTransmit, "OnKeyPress", enter)
                    Assert.Equal("Serial Port is Not Open", window.txtStatus.Text)

                    window.cmdComPorts.SelectedItem = Terminal.DevicePort
                    window.txtTransmit.Text = "first"
                    window.btnSend.PerformClick()
                    Assert.Equal("", window.txtTransmit.Text)
                    window.txtTransmit.Text = "second"
                    Terminal.Raise(window.txtTransmit, "OnKeyPress", enter)
                    Assert.Equal("", window.txtTransmit.Text)

                    Assert.Equal("first" & vbCrLf & "second" & vbCrLf, Terminal.ReadUntil(far, "second" & vbCrLf))
                End Using
            End Sub)
    End Sub
End Class
