Imports System.Windows.Forms
Imports Xunit

Public Class SettingsTests
    ''' <summary>
    ''' Collects the five selections in the order baud rate, data bits, parity, stop bits and
    ''' handshake, so that one array comparison checks the whole dialog.
    ''' </summary>
    Private Shared Function Shown(ByVal settings As DrareNix.COMPortSettings) As Object()
        Return {settings.cmbBaudRate.SelectedItem, settings.cmbDataBits.SelectedItem, settings.cmbParity.SelectedItem, settings.cmbStopBits.SelectedItem, settings.cmbHandshake.SelectedItem}
    End Function

    <Fact>
    Public Sub SavedSettingsOpenThePort()
        Terminal.Run(
            Sub(window)
                window.btnCOMSettings.PerformClick()
                Dim settings As DrareNix.COMPortSettings = Application.OpenForms.OfType(Of DrareNix.COMPortSettings)().Single()
                ' A fresh window's port starts at 115200 baud, 8 data bits, no parity, one stop
                ' bit and no flow control, and the dialog has to show exactly that.
                Assert.Equal({"115200", "8", "None", "One", "None"}, Shown(settings))
                settings.cmbBaudRate.SelectedItem = "9600"
                settings.cmbDataBits.SelectedItem = "7"
                settings.cmbParity.SelectedItem = "Even"
                settings.cmbStopBits.SelectedItem = "Two"
                settings.cmbHandshake.SelectedItem = "XOnXOff"
                settings.btnSave.PerformClick()
                ' The dialog is shown without blocking the test, and closing such a form disposes
                ' it, so IsDisposed shows that Save closed it.
                Assert.True(settings.IsDisposed)

                ' Choosing the port opens it with the saved values, and the status line spells
                ' each of them out.
                window.cmbComPorts.SelectedItem = Terminal.DevicePort
                Assert.True(window.SPort.IsOpen, window.txtStatus.Text)
                Assert.Equal(Terminal.DevicePort & " : 9600  Data Bits: 7    Parity: Even  Stop Bits: Two  Flow Control: XOnXOff", window.txtStatus.Text)

                ' The dialog is reopened after disconnecting and has to show the saved values.
                ' Cancel then has to leave the baud rate at 9600, even though 300 was picked.
                window.btnDisconnect.PerformClick()
                window.btnCOMSettings.PerformClick()
                settings = Application.OpenForms.OfType(Of DrareNix.COMPortSettings)().Single()
                Assert.Equal({"9600", "7", "Even", "Two", "XOnXOff"}, Shown(settings))
                settings.cmbBaudRate.SelectedItem = "300"
                settings.btnCancel.PerformClick()
                Assert.True(settings.IsDisposed)
                Assert.Equal(9600, window.SPort.BaudRate)
            End Sub)
    End Sub
End Class
