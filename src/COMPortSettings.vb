Imports System.IO.Ports
''' <summary>
''' Each combo box is selected by the text form of the port's current value. For example, a baud
''' rate of 115200 selects the item "115200", and Parity.None selects "None". So each list has to
''' hold those exact strings.
''' </summary>
Public Class COMPortSettings
    'Show the main window's current port settings
    Private Sub COMPortSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbBaudRate.SelectedItem = Form1.SPort.BaudRate.ToString
        cmbDataBits.SelectedItem = Form1.SPort.DataBits.ToString
        cmbParity.SelectedItem = Form1.SPort.Parity.ToString
        cmbStopBits.SelectedItem = Form1.SPort.StopBits.ToString
        cmbHandshake.SelectedItem = Form1.SPort.Handshake.ToString
    End Sub

    ' The new settings take effect at the next Open; the port name stays with the drop-down.
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The selected strings are converted back to port values: CInt handles the two numbers and
        ' Enum.Parse the three named values, so "Even" becomes Parity.Even.
        Form1.SPort.BaudRate = CInt(cmbBaudRate.SelectedItem)
        Form1.SPort.DataBits = CInt(cmbDataBits.SelectedItem)
        Form1.SPort.Parity = [Enum].Parse(GetType(Parity), cmbParity.SelectedItem)
        Form1.SPort.StopBits = [Enum].Parse(GetType(StopBits), cmbStopBits.SelectedItem)
        Form1.SPort.Handshake = [Enum].Parse(GetType(Handshake), cmbHandshake.SelectedItem)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing without writing anything leaves every port setting as it was before the dialog
    ''' opened.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
