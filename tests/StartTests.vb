Imports Xunit

Public Class StartTests
    <Fact>
    Public Sub MainWindowListsPortsAndWaitsForOne()
        Terminal.Run(
            Sub(window)
                ' The window under test has to be the default instance that the program's start
                ' created, so that code reaching Form1 through its default instance acts on this
                ' same window.
                Assert.Same(DrareNix.My.MyProject.Forms.Form1, window)
                Assert.Contains(Terminal.DevicePort, window.cmbComPorts.Items.Cast(Of String)())
                Assert.False(window.btnSend.Enabled)
                Assert.False(window.btnDisconnect.Enabled)
                Assert.False(window.btnReConnect.Enabled)
                Assert.Equal("Ready - Select COM Port", window.txtStatus.Text)
            End Sub)
    End Sub
End Class
