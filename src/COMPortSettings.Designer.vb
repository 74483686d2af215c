<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class COMPortSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblDataBits = New System.Windows.Forms.Label()
        Me.cmbDataBits = New System.Windows.Forms.ComboBox()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.lblStopBits = New System.Windows.Forms.Label()
        Me.cmbStopBits = New System.Windows.Forms.ComboBox()
        Me.lblHandshake = New System.Windows.Forms.Label()
        Me.cmbHandshake = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lblBaudRate.ForeColor = System.Drawing.Color.White
        Me.lblBaudRate.Location = New System.Drawing.Point(12, 12)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(100, 17)
        Me.lblBaudRate.TabIndex = 0
        Me.lblBaudRate.Text = "Baud Rate"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"300", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(12, 32)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(208, 23)
        Me.cmbBaudRate.TabIndex = 1
        '
        'lblDataBits
        '
        Me.lblDataBits.AutoSize = True
        Me.lblDataBits.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lblDataBits.ForeColor = System.Drawing.Color.White
        Me.lblDataBits.Location = New System.Drawing.Point(12, 68)
        Me.lblDataBits.Name = "lblDataBits"
        Me.lblDataBits.Size = New System.Drawing.Size(100, 17)
        Me.lblDataBits.TabIndex = 2
        Me.lblDataBits.Text = "Data Bits"
        '
        'cmbDataBits
        '
        Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBits.FormattingEnabled = True
        Me.cmbDataBits.Items.AddRange(New Object() {"5", "6", "7", "8"})
        Me.cmbDataBits.Location = New System.Drawing.Point(12, 88)
        Me.cmbDataBits.Name = "cmbDataBits"
        Me.cmbDataBits.Size = New System.Drawing.Size(208, 23)
        Me.cmbDataBits.TabIndex = 3
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lblParity.ForeColor = System.Drawing.Color.White
        Me.lblParity.Location = New System.Drawing.Point(12, 124)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(100, 17)
        Me.lblParity.TabIndex = 4
        Me.lblParity.Text = "Parity"
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.FormattingEnabled = True
        Me.cmbParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.cmbParity.Location = New System.Drawing.Point(12, 144)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(208, 23)
        Me.cmbParity.TabIndex = 5
        '
        'lblStopBits
        '
        Me.lblStopBits.AutoSize = True
        Me.lblStopBits.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lblStopBits.ForeColor = System.Drawing.Color.White
        Me.lblStopBits.Location = New System.Drawing.Point(12, 180)
        Me.lblStopBits.Name = "lblStopBits"
        Me.lblStopBits.Size = New System.Drawing.Size(100, 17)
        Me.lblStopBits.TabIndex = 6
        Me.lblStopBits.Text = "Stop Bits"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.FormattingEnabled = True
        Me.cmbStopBits.Items.AddRange(New Object() {"One", "OnePointFive", "Two"})
        Me.cmbStopBits.Location = New System.Drawing.Point(12, 200)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.Size = New System.Drawing.Size(208, 23)
        Me.cmbStopBits.TabIndex = 7
        '
        'lblHandshake
        '
        Me.lblHandshake.AutoSize = True
        Me.lblHandshake.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lblHandshake.ForeColor = System.Drawing.Color.White
        Me.lblHandshake.Location = New System.Drawing.Point(12, 236)
        Me.lblHandshake.Name = "lblHandshake"
        Me.lblHandshake.Size = New System.Drawing.Size(100, 17)
        Me.lblHandshake.TabIndex = 8
        Me.lblHandshake.Text = "Flow Control"
        '
        'cmbHandshake
        '
        Me.cmbHandshake.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHandshake.FormattingEnabled = True
        Me.cmbHandshake.Items.AddRange(New Object() {"None", "XOnXOff", "RequestToSend", "RequestToSendXOnXOff"})
        Me.cmbHandshake.Location = New System.Drawing.Point(12, 256)
        Me.cmbHandshake.Name = "cmbHandshake"
        Me.cmbHandshake.Size = New System.Drawing.Size(208, 23)
        Me.cmbHandshake.TabIndex = 9
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.btnSave.Location = New System.Drawing.Point(12, 292)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(98, 47)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.btnCancel.Location = New System.Drawing.Point(122, 292)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(98, 47)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'COMPortSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkBlue
        Me.ClientSize = New System.Drawing.Size(232, 351)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cmbHandshake)
        Me.Controls.Add(Me.lblHandshake)
        Me.Controls.Add(Me.cmbStopBits)
        Me.Controls.Add(Me.lblStopBits)
        Me.Controls.Add(Me.cmbParity)
        Me.Controls.Add(Me.lblParity)
        Me.Controls.Add(Me.cmbDataBits)
        Me.Controls.Add(Me.lblDataBits)
        Me.Controls.Add(Me.cmbBaudRate)
        Me.Controls.Add(Me.lblBaudRate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "COMPortSettings"
        Me.Text = "COM Port Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataBits As System.Windows.Forms.Label
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBits As System.Windows.Forms.Label
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblHandshake As System.Windows.Forms.Label
    Friend WithEvents cmbHandshake As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
