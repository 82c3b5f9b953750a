<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Me.grpPUDisplay = New System.Windows.Forms.GroupBox()
        Me.PUDisplayLine1 = New System.Windows.Forms.Label()
        Me.PUDisplayLine2 = New System.Windows.Forms.Label()
        Me.PUDisplayLine3 = New System.Windows.Forms.Label()
        Me.PUDisplayLine4 = New System.Windows.Forms.Label()
        Me.PUDisplayLine5 = New System.Windows.Forms.Label()
        Me.PUDisplayLine6 = New System.Windows.Forms.Label()
        Me.PUDisplayLine7 = New System.Windows.Forms.Label()
        Me.PUDisplayLine8 = New System.Windows.Forms.Label()
        Me.PUDisplayLine9 = New System.Windows.Forms.Label()
        Me.grpSystemDisplay = New System.Windows.Forms.GroupBox()
        Me.DisplayLine1 = New System.Windows.Forms.Label()
        Me.DisplayLine2 = New System.Windows.Forms.Label()
        Me.DisplayLine3 = New System.Windows.Forms.Label()
        Me.DisplayLine4 = New System.Windows.Forms.Label()
        Me.DisplayLine5 = New System.Windows.Forms.Label()
        Me.DisplayLine6 = New System.Windows.Forms.Label()
        Me.DisplayLine7 = New System.Windows.Forms.Label()
        Me.DisplayLine8 = New System.Windows.Forms.Label()
        Me.btnCOMPortSettings = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnPurgerSettings = New System.Windows.Forms.Button()
        Me.btnHistory = New System.Windows.Forms.Button()
        Me.DisplayReadTimer = New System.Windows.Forms.Timer(Me.components)
        Me.mySerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.grpPUDisplay.SuspendLayout()
        Me.grpSystemDisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPUDisplay
        '
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine1)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine2)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine3)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine4)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine5)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine6)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine7)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine8)
        Me.grpPUDisplay.Controls.Add(Me.PUDisplayLine9)
        Me.grpPUDisplay.Location = New System.Drawing.Point(12, 12)
        Me.grpPUDisplay.Name = "grpPUDisplay"
        Me.grpPUDisplay.Size = New System.Drawing.Size(300, 226)
        Me.grpPUDisplay.TabIndex = 0
        Me.grpPUDisplay.TabStop = False
        Me.grpPUDisplay.Text = "Purge Unit Display"
        '
        'PUDisplayLine1
        '
        Me.PUDisplayLine1.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine1.Location = New System.Drawing.Point(8, 20)
        Me.PUDisplayLine1.Name = "PUDisplayLine1"
        Me.PUDisplayLine1.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine1.TabIndex = 0
        Me.PUDisplayLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine2
        '
        Me.PUDisplayLine2.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine2.Location = New System.Drawing.Point(8, 42)
        Me.PUDisplayLine2.Name = "PUDisplayLine2"
        Me.PUDisplayLine2.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine2.TabIndex = 1
        Me.PUDisplayLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine3
        '
        Me.PUDisplayLine3.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine3.Location = New System.Drawing.Point(8, 64)
        Me.PUDisplayLine3.Name = "PUDisplayLine3"
        Me.PUDisplayLine3.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine3.TabIndex = 2
        Me.PUDisplayLine3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine4
        '
        Me.PUDisplayLine4.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine4.Location = New System.Drawing.Point(8, 86)
        Me.PUDisplayLine4.Name = "PUDisplayLine4"
        Me.PUDisplayLine4.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine4.TabIndex = 3
        Me.PUDisplayLine4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine5
        '
        Me.PUDisplayLine5.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine5.Location = New System.Drawing.Point(8, 108)
        Me.PUDisplayLine5.Name = "PUDisplayLine5"
        Me.PUDisplayLine5.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine5.TabIndex = 4
        Me.PUDisplayLine5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine6
        '
        Me.PUDisplayLine6.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine6.Location = New System.Drawing.Point(8, 130)
        Me.PUDisplayLine6.Name = "PUDisplayLine6"
        Me.PUDisplayLine6.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine6.TabIndex = 5
        Me.PUDisplayLine6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine7
        '
        Me.PUDisplayLine7.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine7.Location = New System.Drawing.Point(8, 152)
        Me.PUDisplayLine7.Name = "PUDisplayLine7"
        Me.PUDisplayLine7.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine7.TabIndex = 6
        Me.PUDisplayLine7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine8
        '
        Me.PUDisplayLine8.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine8.Location = New System.Drawing.Point(8, 174)
        Me.PUDisplayLine8.Name = "PUDisplayLine8"
        Me.PUDisplayLine8.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine8.TabIndex = 7
        Me.PUDisplayLine8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PUDisplayLine9
        '
        Me.PUDisplayLine9.BackColor = System.Drawing.Color.YellowGreen
        Me.PUDisplayLine9.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PUDisplayLine9.Location = New System.Drawing.Point(8, 196)
        Me.PUDisplayLine9.Name = "PUDisplayLine9"
        Me.PUDisplayLine9.Size = New System.Drawing.Size(284, 20)
        Me.PUDisplayLine9.TabIndex = 8
        Me.PUDisplayLine9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpSystemDisplay
        '
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine1)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine2)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine3)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine4)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine5)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine6)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine7)
        Me.grpSystemDisplay.Controls.Add(Me.DisplayLine8)
        Me.grpSystemDisplay.Location = New System.Drawing.Point(324, 12)
        Me.grpSystemDisplay.Name = "grpSystemDisplay"
        Me.grpSystemDisplay.Size = New System.Drawing.Size(300, 204)
        Me.grpSystemDisplay.TabIndex = 1
        Me.grpSystemDisplay.TabStop = False
        Me.grpSystemDisplay.Text = "System Display"
        '
        'DisplayLine1
        '
        Me.DisplayLine1.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine1.Location = New System.Drawing.Point(8, 20)
        Me.DisplayLine1.Name = "DisplayLine1"
        Me.DisplayLine1.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine1.TabIndex = 0
        Me.DisplayLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine2
        '
        Me.DisplayLine2.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine2.Location = New System.Drawing.Point(8, 42)
        Me.DisplayLine2.Name = "DisplayLine2"
        Me.DisplayLine2.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine2.TabIndex = 1
        Me.DisplayLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine3
        '
        Me.DisplayLine3.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine3.Location = New System.Drawing.Point(8, 64)
        Me.DisplayLine3.Name = "DisplayLine3"
        Me.DisplayLine3.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine3.TabIndex = 2
        Me.DisplayLine3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine4
        '
        Me.DisplayLine4.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine4.Location = New System.Drawing.Point(8, 86)
        Me.DisplayLine4.Name = "DisplayLine4"
        Me.DisplayLine4.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine4.TabIndex = 3
        Me.DisplayLine4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine5
        '
        Me.DisplayLine5.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine5.Location = New System.Drawing.Point(8, 108)
        Me.DisplayLine5.Name = "DisplayLine5"
        Me.DisplayLine5.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine5.TabIndex = 4
        Me.DisplayLine5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine6
        '
        Me.DisplayLine6.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine6.Location = New System.Drawing.Point(8, 130)
        Me.DisplayLine6.Name = "DisplayLine6"
        Me.DisplayLine6.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine6.TabIndex = 5
        Me.DisplayLine6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine7
        '
        Me.DisplayLine7.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine7.Location = New System.Drawing.Point(8, 152)
        Me.DisplayLine7.Name = "DisplayLine7"
        Me.DisplayLine7.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine7.TabIndex = 6
        Me.DisplayLine7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisplayLine8
        '
        Me.DisplayLine8.BackColor = System.Drawing.Color.YellowGreen
        Me.DisplayLine8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLine8.Location = New System.Drawing.Point(8, 174)
        Me.DisplayLine8.Name = "DisplayLine8"
        Me.DisplayLine8.Size = New System.Drawing.Size(284, 20)
        Me.DisplayLine8.TabIndex = 7
        Me.DisplayLine8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCOMPortSettings
        '
        Me.btnCOMPortSettings.Location = New System.Drawing.Point(12, 242)
        Me.btnCOMPortSettings.Name = "btnCOMPortSettings"
        Me.btnCOMPortSettings.Size = New System.Drawing.Size(145, 25)
        Me.btnCOMPortSettings.TabIndex = 2
        Me.btnCOMPortSettings.Text = "&COM Port Settings"
        Me.btnCOMPortSettings.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(167, 242)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(145, 25)
        Me.btnConnect.TabIndex = 3
        Me.btnConnect.Text = "C&onnect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnPurgerSettings
        '
        Me.btnPurgerSettings.Location = New System.Drawing.Point(322, 242)
        Me.btnPurgerSettings.Name = "btnPurgerSettings"
        Me.btnPurgerSettings.Size = New System.Drawing.Size(145, 25)
        Me.btnPurgerSettings.TabIndex = 4
        Me.btnPurgerSettings.Text = "&Purger Settings"
        Me.btnPurgerSettings.UseVisualStyleBackColor = True
        '
        'btnHistory
        '
        Me.btnHistory.Location = New System.Drawing.Point(477, 242)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(145, 25)
        Me.btnHistory.TabIndex = 5
        Me.btnHistory.Text = "&History"
        Me.btnHistory.UseVisualStyleBackColor = True
        '
        'DisplayReadTimer
        '
        Me.DisplayReadTimer.Interval = 5000
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 279)
        Me.Controls.Add(Me.btnHistory)
        Me.Controls.Add(Me.btnPurgerSettings)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.btnCOMPortSettings)
        Me.Controls.Add(Me.grpSystemDisplay)
        Me.Controls.Add(Me.grpPUDisplay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "RS485 Purger Interface"
        Me.grpPUDisplay.ResumeLayout(False)
        Me.grpSystemDisplay.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPUDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents PUDisplayLine1 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine2 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine3 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine4 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine5 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine6 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine7 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine8 As System.Windows.Forms.Label
    Friend WithEvents PUDisplayLine9 As System.Windows.Forms.Label
    Friend WithEvents grpSystemDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents DisplayLine1 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine2 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine3 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine4 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine5 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine6 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine7 As System.Windows.Forms.Label
    Friend WithEvents DisplayLine8 As System.Windows.Forms.Label
    Friend WithEvents btnCOMPortSettings As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnPurgerSettings As System.Windows.Forms.Button
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents DisplayReadTimer As System.Windows.Forms.Timer
    Friend WithEvents mySerialPort As System.IO.Ports.SerialPort
End Class
