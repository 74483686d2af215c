Imports System.IO.Ports
Imports System.Runtime.InteropServices
Public Class Form1
    ''' <summary>
    ''' Win32 scroll message and code; SB_BOTTOM moves the vertical scroll bar to the end.
    ''' </summary>
    Const WM_VSCROLL As Integer = &H115&
    Const SB_BOTTOM As Integer = 7
    Public WithEvents SPort As New SerialPort
    'Microsoft API to provide scrolling ability 
    <DllImport("user32.dll", EntryPoint:="SendMessage", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function SendMessage(ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    'Init controls on startup
    Public Sub New()
        InitializeComponent()

        ' The list is filled only once at startup, so ports attached later do not appear. With no
        ' ports the list stays empty.
        For Each portName As String In SerialPort.GetPortNames
            cmbComPorts.Items.Add(portName)
        Next

        ' Send, Disconnect and Re-Connect stay off until a port has been opened.
        btnSend.Enabled = False
        btnDisconnect.Enabled = False
        btnReConnect.Enabled = False

        'Set default COM settings and then lock down the UI
        SPort.BaudRate = 115200
        ' These settings take effect at the next Open. The port name comes later from the
        ' drop-down.
        SPort.DataBits = 8
        SPort.Parity = IO.Ports.Parity.None
        SPort.StopBits = IO.Ports.StopBits.One
        SPort.Handshake = IO.Ports.Handshake.None


    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        rtbInput.Clear()
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        SPort.Close()
        txtStatus.Text = "Port Closed - Use the drop down to open the COM port again"
        btnSaveReceive.Enabled = True
        btnSend.Enabled = False
        btnDisconnect.Enabled = False
        btnReConnect.Enabled = True
        btnCOMSettings.Enabled = True
        ' Scrolls the display to the end after closing.
        ScrollToBottom(rtbInput)
    End Sub


    Private Sub btnSaveReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReceive.Click
        Dim Saver_Sub As System.IO.StreamWriter
        Dim Loop_Count As Integer

        Dim Result As DialogResult = sfdSaveFileDialog.ShowDialog()

        ' Lines is read once, as a snapshot of what is on screen.
        Dim Msg_String() As String = rtbInput.Lines
        ' On Cancel the file is never opened.
        If Result = DialogResult.OK AndAlso sfdSaveFileDialog.FileName <> "" Then
            ' AppendText creates the file if it is missing and appends otherwise, so saving twice
            ' to one file stores the text twice.
            Saver_Sub = System.IO.File.AppendText(sfdSaveFileDialog.FileName)
            For Loop_Count = 0 To Msg_String.GetUpperBound(0)
                Saver_Sub.WriteLine(Msg_String(Loop_Count))
            Next
            Saver_Sub.Flush()
            Saver_Sub.Close()
        End If
    End Sub


    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If (SPort.IsOpen = True) Then
            ' vbNewLine appends CR LF to every message, so an empty box still sends a line break.
            ' A string write uses the port's Encoding, ASCII by default.
            SPort.Write(txtTransmit.Text & vbNewLine)
            txtTransmit.Clear()


        Else
            txtStatus.Text = "Serial Port is Not Open"
        End If
    End Sub

    Private Sub btnReConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReConnect.Click
        'Reset port name from drop down and set
        'the connected status of the port to Connected (True)
        If (SPort.IsOpen = True) Then SPort.Close()

        ' Reopens whichever port is still selected in the drop-down.
        SPort.PortName = cmbComPorts.SelectedItem.ToString

        'Display on status strip the selected baud rate, data bit, 
        'parity and stop bit
        txtStatus.Text = SPort.PortName & " : " & SPort.BaudRate.ToString & _
              "  Data Bits: " & SPort.DataBits.ToString & "  " & _
              "  Parity: " & SPort.Parity.ToString & _
                "  Stop Bits: " & SPort.StopBits.ToString & _
                "  Flow Control: " & SPort.Handshake.ToString
        'Open port
        Try
            SPort.Open()
            'Enable user buttons and readuire all user options
            btnSaveReceive.Enabled = False
            ' While the port is open, Save and Settings stay disabled until Disconnect enables
            ' them again.
            btnSend.Enabled = True
            btnDisconnect.Enabled = True
            btnReConnect.Enabled = False
            btnCOMSettings.Enabled = False
        Catch ex As Exception
            txtStatus.Text = "Error Opening Port! " & ex.ToString
        End Try
    End Sub

    Private Sub btnCOMSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCOMSettings.Click
        ' Each click opens a new, modeless settings window.
        Dim Settings_Form As New COMPortSettings

        Settings_Form.Show()
    End Sub
    Private Sub btnCOMSettings_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCOMSettings.MouseEnter
        btnCOMSettings.BackColor = Color.Cyan
    End Sub

    Private Sub btnCOMSettings_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCOMSettings.MouseHover
        btnCOMSettings.BackColor = Color.Cyan
    End Sub

    Private Sub btnCOMSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCOMSettings.MouseLeave
        btnCOMSettings.BackColor = Color.Transparent
    End Sub

    Private Sub btnClear_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.MouseEnter
        btnClear.BackColor = Color.Cyan
    End Sub

    Private Sub btnClear_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.MouseHover
        btnClear.BackColor = Color.Cyan
    End Sub

    Private Sub btnClear_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.MouseLeave
        btnClear.BackColor = Color.Transparent
    End Sub

    Private Sub btnDisconnect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisconnect.MouseEnter
        btnDisconnect.BackColor = Color.Cyan
    End Sub

    Private Sub btnDisconnect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisconnect.MouseHover
        btnDisconnect.BackColor = Color.Cyan
    End Sub

    Private Sub btnDisconnect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisconnect.MouseLeave
        btnDisconnect.BackColor = Color.Transparent
    End Sub

    Private Sub btnReConnect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReConnect.MouseEnter
        btnReConnect.BackColor = Color.Cyan
    End Sub

    Private Sub btnReConnect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReConnect.MouseHover
        btnReConnect.BackColor = Color.Cyan
    End Sub

    Private Sub btnReConnect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReConnect.MouseLeave
        btnReConnect.BackColor = Color.Transparent
    End Sub

    Private Sub btnSaveReceive_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveReceive.MouseEnter
        btnSaveReceive.BackColor = Color.Cyan
    End Sub

    Private Sub btnSaveReceive_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveReceive.MouseHover
        btnSaveReceive.BackColor = Color.Cyan
    End Sub

    Private Sub btnSaveReceive_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveReceive.MouseLeave
        btnSaveReceive.BackColor = Color.Transparent
    End Sub

    Private Sub btnSend_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.MouseEnter
        btnSend.BackColor = Color.Cyan
    End Sub

    Private Sub btnSend_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.MouseHover
        btnSend.BackColor = Color.Cyan
    End Sub

    Private Sub btnSend_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.MouseLeave
        btnSend.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Choosing a port opens it at once, with the same steps as Re-Connect; keep the two handlers
    ''' matching.
    ''' </summary>
    Private Sub cmbComPorts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbComPorts.SelectedIndexChanged

        'Reset port name from drop down and set
        'the connected status of the port to Connected (True)
        If (SPort.IsOpen = True) Then SPort.Close()

        ' SerialPort refuses a PortName change while open, which is why the port is closed first.
        SPort.PortName = cmbComPorts.SelectedItem.ToString

        'Display on status strip the selected baud rate, data bit, 
        'parity and stop bit
        txtStatus.Text = SPort.PortName & " : " & SPort.BaudRate.ToString & _
              "  Data Bits: " & SPort.DataBits.ToString & "  " & _
              "  Parity: " & SPort.Parity.ToString & _
                "  Stop Bits: " & SPort.StopBits.ToString & _
                "  Flow Control: " & SPort.Handshake.ToString
        'Open port
        Try
            ' The buttons change only if Open succeeds; on failure they stay as they were and the
            ' status shows the full exception text.
            SPort.Open()
            'Enable user buttons and readuire all user options
            btnSaveReceive.Enabled = False
            btnSend.Enabled = True
            btnDisconnect.Enabled = True
            btnReConnect.Enabled = False
            btnCOMSettings.Enabled = False
        Catch ex As Exception
            txtStatus.Text = "Error Opening Port! " & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a serial worker thread, not the UI thread, so it must not touch controls directly.
    ''' ReadExisting returns whatever is buffered, so one chunk can end mid-line or hold several
    ''' lines.
    ''' </summary>
    Private Sub sPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SPort.DataReceived
        'Read data from port
        Dim str As String = String.Empty
        'Read from serial port buffer and then populate RichTextBox display
        str = SPort.ReadExisting()
        If str <> String.Empty Then
            SetText(str)
        End If
    End Sub

    ''' <summary>
    ''' Must keep the same signature as SetText so Invoke can pass the text straight back to it.
    ''' </summary>
    Delegate Sub SetTextCallback([text] As String) 'Added to prevent threading errors during receiveing
    Private Sub SetText(text As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.rtbInput.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf SetText)
            ' BeginInvoke queues the text for the UI thread without waiting, so a Close on the UI
            ' thread cannot deadlock with this thread; queued chunks still show in arrival order.
            Me.BeginInvoke(d, New Object() {text})
        Else
            ' Assigning Text rewrites the whole box, so ScrollToBottom must follow to bring the newest
            ' data back into view.
            Me.rtbInput.Text &= text
            ScrollToBottom(rtbInput)
        End If
    End Sub

    Private Sub ScrollToBottom(ByVal Destination As RichTextBox)
        'Sent a scrolling message to the RichTextBox
        SendMessage(Destination.Handle, WM_VSCROLL, SB_BOTTOM, 0)
    End Sub

    Private Sub txtTransmit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTransmit.KeyPress
        ' Keys.Return has the same code as the carriage return character that KeyPress reports for
        ' Enter.
        If e.KeyChar = ChrW(Keys.Return) Then
            If (SPort.IsOpen = True) Then
                SPort.Write(txtTransmit.Text & vbNewLine)
                txtTransmit.Clear()


            Else
                txtStatus.Text = "Serial Port is Not Open"
            End If
        End If
    End Sub

    'Launches the Ixnorel webpage when clicked on
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim myProcess As New System.Diagnostics.ProcessStartInfo("cmd", "/c start microsoft-edge:https://www.ixnorel.example")
        System.Diagnostics.Process.Start(myProcess)
    End Sub

End Class
