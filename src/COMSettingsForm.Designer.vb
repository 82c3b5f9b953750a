<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class COMSettingsForm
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
        Me.lstBaudRate = New System.Windows.Forms.ComboBox()
        Me.lstComPort = New System.Windows.Forms.ComboBox()
        Me.lblComFound = New System.Windows.Forms.Label()
        Me.btnFindCOMs = New System.Windows.Forms.Button()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.lstParity = New System.Windows.Forms.ComboBox()
        Me.lblRefreshRate = New System.Windows.Forms.Label()
        Me.lstRefreshRate = New System.Windows.Forms.ComboBox()
        Me.lblSeconds = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.lblTestResults = New System.Windows.Forms.Label()
        Me.txtTestResults = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Location = New System.Drawing.Point(10, 76)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(190, 13)
        Me.lblBaudRate.TabIndex = 26
        Me.lblBaudRate.Text = "Please select the Baud Rate:"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstBaudRate
        '
        Me.lstBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstBaudRate.FormattingEnabled = True
        Me.lstBaudRate.Items.AddRange(New Object() {"9600", "19200"})
        Me.lstBaudRate.Location = New System.Drawing.Point(203, 73)
        Me.lstBaudRate.Name = "lstBaudRate"
        Me.lstBaudRate.Size = New System.Drawing.Size(121, 21)
        Me.lstBaudRate.TabIndex = 25
        '
        'lstComPort
        '
        Me.lstComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstComPort.FormattingEnabled = True
        Me.lstComPort.Location = New System.Drawing.Point(203, 44)
        Me.lstComPort.Name = "lstComPort"
        Me.lstComPort.Size = New System.Drawing.Size(121, 21)
        Me.lstComPort.Sorted = True
        Me.lstComPort.TabIndex = 22
        '
        'lblComFound
        '
        Me.lblComFound.Location = New System.Drawing.Point(10, 47)
        Me.lblComFound.Name = "lblComFound"
        Me.lblComFound.Size = New System.Drawing.Size(190, 13)
        Me.lblComFound.TabIndex = 23
        Me.lblComFound.Text = "Please select the Interface COM Port:"
        Me.lblComFound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFindCOMs
        '
        Me.btnFindCOMs.Location = New System.Drawing.Point(337, 42)
        Me.btnFindCOMs.Name = "btnFindCOMs"
        Me.btnFindCOMs.Size = New System.Drawing.Size(121, 23)
        Me.btnFindCOMs.TabIndex = 21
        Me.btnFindCOMs.Text = "&Find COM Ports"
        Me.btnFindCOMs.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(130, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(211, 26)
        Me.lblHeader.TabIndex = 27
        Me.lblHeader.Text = "COM Port Settings"
        '
        'lblParity
        '
        Me.lblParity.Location = New System.Drawing.Point(10, 105)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(190, 13)
        Me.lblParity.TabIndex = 30
        Me.lblParity.Text = "Please select Parity:"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstParity
        '
        Me.lstParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstParity.FormattingEnabled = True
        Me.lstParity.Items.AddRange(New Object() {"Odd", "Even"})
        Me.lstParity.Location = New System.Drawing.Point(203, 102)
        Me.lstParity.Name = "lstParity"
        Me.lstParity.Size = New System.Drawing.Size(121, 21)
        Me.lstParity.TabIndex = 29
        '
        'lblRefreshRate
        '
        Me.lblRefreshRate.Location = New System.Drawing.Point(10, 133)
        Me.lblRefreshRate.Name = "lblRefreshRate"
        Me.lblRefreshRate.Size = New System.Drawing.Size(190, 13)
        Me.lblRefreshRate.TabIndex = 32
        Me.lblRefreshRate.Text = "Please select Screen Refresh Rate:"
        Me.lblRefreshRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstRefreshRate
        '
        Me.lstRefreshRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRefreshRate.FormattingEnabled = True
        Me.lstRefreshRate.Items.AddRange(New Object() {"5", "10", "15", "30", "60"})
        Me.lstRefreshRate.Location = New System.Drawing.Point(203, 130)
        Me.lstRefreshRate.Name = "lstRefreshRate"
        Me.lstRefreshRate.Size = New System.Drawing.Size(37, 21)
        Me.lstRefreshRate.TabIndex = 31
        '
        'lblSeconds
        '
        Me.lblSeconds.AutoSize = True
        Me.lblSeconds.Location = New System.Drawing.Point(246, 133)
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.Size = New System.Drawing.Size(49, 13)
        Me.lblSeconds.TabIndex = 33
        Me.lblSeconds.Text = "Seconds"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(44, 167)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 34
        Me.btnApply.Text = "&Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(135, 167)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 36
        Me.btnTest.Text = "&Test"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'lblTestResults
        '
        Me.lblTestResults.AutoSize = True
        Me.lblTestResults.Location = New System.Drawing.Point(226, 164)
        Me.lblTestResults.Name = "lblTestResults"
        Me.lblTestResults.Size = New System.Drawing.Size(69, 13)
        Me.lblTestResults.TabIndex = 37
        Me.lblTestResults.Text = "Test Results:"
        '
        'txtTestResults
        '
        Me.txtTestResults.AutoSize = True
        Me.txtTestResults.Location = New System.Drawing.Point(226, 180)
        Me.txtTestResults.Name = "txtTestResults"
        Me.txtTestResults.Size = New System.Drawing.Size(93, 13)
        Me.txtTestResults.TabIndex = 38
        Me.txtTestResults.Text = "No Test Peformed"
        '
        'COMSettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 205)
        Me.Controls.Add(Me.txtTestResults)
        Me.Controls.Add(Me.lblTestResults)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblSeconds)
        Me.Controls.Add(Me.lblRefreshRate)
        Me.Controls.Add(Me.lstRefreshRate)
        Me.Controls.Add(Me.lblParity)
        Me.Controls.Add(Me.lstParity)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.lblBaudRate)
        Me.Controls.Add(Me.lstBaudRate)
        Me.Controls.Add(Me.lstComPort)
        Me.Controls.Add(Me.lblComFound)
        Me.Controls.Add(Me.btnFindCOMs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "COMSettingsForm"
        Me.Text = "COM Settings"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lstBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lstComPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblComFound As System.Windows.Forms.Label
    Friend WithEvents btnFindCOMs As System.Windows.Forms.Button
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents lstParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblRefreshRate As System.Windows.Forms.Label
    Friend WithEvents lstRefreshRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeconds As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents lblTestResults As System.Windows.Forms.Label
    Friend WithEvents txtTestResults As System.Windows.Forms.Label
End Class
