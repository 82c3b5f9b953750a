<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HistoryForm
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
        Me.rbCurrentWeek = New System.Windows.Forms.RadioButton()
        Me.rbOneWeekAgo = New System.Windows.Forms.RadioButton()
        Me.rbTwoWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbThreeWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbFourWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbFiveWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbSixWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbSevenWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbEightWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbNineWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbTenWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbElevenWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.rbTwelveWeeksAgo = New System.Windows.Forms.RadioButton()
        Me.grpHistoryPeriod = New System.Windows.Forms.GroupBox()
        Me.lblPoint = New System.Windows.Forms.Label()
        Me.nudPointSelect = New System.Windows.Forms.NumericUpDown()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tblHistoryData = New System.Windows.Forms.TableLayoutPanel()
        Me.lblHeading2 = New System.Windows.Forms.Label()
        Me.lblHeading1 = New System.Windows.Forms.Label()
        Me.rbWeeklyTotals = New System.Windows.Forms.RadioButton()
        Me.lblHeadingA = New System.Windows.Forms.Label()
        Me.lblHeadingB = New System.Windows.Forms.Label()
        Me.lblHeadingC = New System.Windows.Forms.Label()
        Me.lblHeadingD = New System.Windows.Forms.Label()
        Me.pbProcessing = New System.Windows.Forms.ProgressBar()
        Me.grpHistoryPeriod.SuspendLayout()
        CType(Me.nudPointSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblHistoryData.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbCurrentWeek
        '
        Me.rbCurrentWeek.AutoSize = True
        Me.rbCurrentWeek.Location = New System.Drawing.Point(19, 19)
        Me.rbCurrentWeek.Name = "rbCurrentWeek"
        Me.rbCurrentWeek.Size = New System.Drawing.Size(91, 17)
        Me.rbCurrentWeek.TabIndex = 2
        Me.rbCurrentWeek.TabStop = True
        Me.rbCurrentWeek.Text = "Current Week"
        Me.rbCurrentWeek.UseVisualStyleBackColor = True
        '
        'rbOneWeekAgo
        '
        Me.rbOneWeekAgo.AutoSize = True
        Me.rbOneWeekAgo.Location = New System.Drawing.Point(19, 65)
        Me.rbOneWeekAgo.Name = "rbOneWeekAgo"
        Me.rbOneWeekAgo.Size = New System.Drawing.Size(99, 17)
        Me.rbOneWeekAgo.TabIndex = 3
        Me.rbOneWeekAgo.TabStop = True
        Me.rbOneWeekAgo.Text = "One Week Ago"
        Me.rbOneWeekAgo.UseVisualStyleBackColor = True
        '
        'rbTwoWeeksAgo
        '
        Me.rbTwoWeeksAgo.AutoSize = True
        Me.rbTwoWeeksAgo.Location = New System.Drawing.Point(19, 88)
        Me.rbTwoWeeksAgo.Name = "rbTwoWeeksAgo"
        Me.rbTwoWeeksAgo.Size = New System.Drawing.Size(105, 17)
        Me.rbTwoWeeksAgo.TabIndex = 4
        Me.rbTwoWeeksAgo.TabStop = True
        Me.rbTwoWeeksAgo.Text = "Two Weeks Ago"
        Me.rbTwoWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbThreeWeeksAgo
        '
        Me.rbThreeWeeksAgo.AutoSize = True
        Me.rbThreeWeeksAgo.Location = New System.Drawing.Point(19, 111)
        Me.rbThreeWeeksAgo.Name = "rbThreeWeeksAgo"
        Me.rbThreeWeeksAgo.Size = New System.Drawing.Size(112, 17)
        Me.rbThreeWeeksAgo.TabIndex = 5
        Me.rbThreeWeeksAgo.TabStop = True
        Me.rbThreeWeeksAgo.Text = "Three Weeks Ago"
        Me.rbThreeWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbFourWeeksAgo
        '
        Me.rbFourWeeksAgo.AutoSize = True
        Me.rbFourWeeksAgo.Location = New System.Drawing.Point(19, 134)
        Me.rbFourWeeksAgo.Name = "rbFourWeeksAgo"
        Me.rbFourWeeksAgo.Size = New System.Drawing.Size(105, 17)
        Me.rbFourWeeksAgo.TabIndex = 6
        Me.rbFourWeeksAgo.TabStop = True
        Me.rbFourWeeksAgo.Text = "Four Weeks Ago"
        Me.rbFourWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbFiveWeeksAgo
        '
        Me.rbFiveWeeksAgo.AutoSize = True
        Me.rbFiveWeeksAgo.Location = New System.Drawing.Point(19, 157)
        Me.rbFiveWeeksAgo.Name = "rbFiveWeeksAgo"
        Me.rbFiveWeeksAgo.Size = New System.Drawing.Size(104, 17)
        Me.rbFiveWeeksAgo.TabIndex = 7
        Me.rbFiveWeeksAgo.TabStop = True
        Me.rbFiveWeeksAgo.Text = "Five Weeks Ago"
        Me.rbFiveWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbSixWeeksAgo
        '
        Me.rbSixWeeksAgo.AutoSize = True
        Me.rbSixWeeksAgo.Location = New System.Drawing.Point(19, 180)
        Me.rbSixWeeksAgo.Name = "rbSixWeeksAgo"
        Me.rbSixWeeksAgo.Size = New System.Drawing.Size(98, 17)
        Me.rbSixWeeksAgo.TabIndex = 8
        Me.rbSixWeeksAgo.TabStop = True
        Me.rbSixWeeksAgo.Text = "Six Weeks Ago"
        Me.rbSixWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbSevenWeeksAgo
        '
        Me.rbSevenWeeksAgo.AutoSize = True
        Me.rbSevenWeeksAgo.Location = New System.Drawing.Point(19, 203)
        Me.rbSevenWeeksAgo.Name = "rbSevenWeeksAgo"
        Me.rbSevenWeeksAgo.Size = New System.Drawing.Size(115, 17)
        Me.rbSevenWeeksAgo.TabIndex = 9
        Me.rbSevenWeeksAgo.TabStop = True
        Me.rbSevenWeeksAgo.Text = "Seven Weeks Ago"
        Me.rbSevenWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbEightWeeksAgo
        '
        Me.rbEightWeeksAgo.AutoSize = True
        Me.rbEightWeeksAgo.Location = New System.Drawing.Point(19, 226)
        Me.rbEightWeeksAgo.Name = "rbEightWeeksAgo"
        Me.rbEightWeeksAgo.Size = New System.Drawing.Size(108, 17)
        Me.rbEightWeeksAgo.TabIndex = 10
        Me.rbEightWeeksAgo.TabStop = True
        Me.rbEightWeeksAgo.Text = "Eight Weeks Ago"
        Me.rbEightWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbNineWeeksAgo
        '
        Me.rbNineWeeksAgo.AutoSize = True
        Me.rbNineWeeksAgo.Location = New System.Drawing.Point(19, 249)
        Me.rbNineWeeksAgo.Name = "rbNineWeeksAgo"
        Me.rbNineWeeksAgo.Size = New System.Drawing.Size(106, 17)
        Me.rbNineWeeksAgo.TabIndex = 11
        Me.rbNineWeeksAgo.TabStop = True
        Me.rbNineWeeksAgo.Text = "Nine Weeks Ago"
        Me.rbNineWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbTenWeeksAgo
        '
        Me.rbTenWeeksAgo.AutoSize = True
        Me.rbTenWeeksAgo.Location = New System.Drawing.Point(19, 272)
        Me.rbTenWeeksAgo.Name = "rbTenWeeksAgo"
        Me.rbTenWeeksAgo.Size = New System.Drawing.Size(103, 17)
        Me.rbTenWeeksAgo.TabIndex = 12
        Me.rbTenWeeksAgo.TabStop = True
        Me.rbTenWeeksAgo.Text = "Ten Weeks Ago"
        Me.rbTenWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbElevenWeeksAgo
        '
        Me.rbElevenWeeksAgo.AutoSize = True
        Me.rbElevenWeeksAgo.Location = New System.Drawing.Point(19, 295)
        Me.rbElevenWeeksAgo.Name = "rbElevenWeeksAgo"
        Me.rbElevenWeeksAgo.Size = New System.Drawing.Size(117, 17)
        Me.rbElevenWeeksAgo.TabIndex = 13
        Me.rbElevenWeeksAgo.TabStop = True
        Me.rbElevenWeeksAgo.Text = "Eleven Weeks Ago"
        Me.rbElevenWeeksAgo.UseVisualStyleBackColor = True
        '
        'rbTwelveWeeksAgo
        '
        Me.rbTwelveWeeksAgo.AutoSize = True
        Me.rbTwelveWeeksAgo.Location = New System.Drawing.Point(19, 318)
        Me.rbTwelveWeeksAgo.Name = "rbTwelveWeeksAgo"
        Me.rbTwelveWeeksAgo.Size = New System.Drawing.Size(119, 17)
        Me.rbTwelveWeeksAgo.TabIndex = 14
        Me.rbTwelveWeeksAgo.TabStop = True
        Me.rbTwelveWeeksAgo.Text = "Twelve Weeks Ago"
        Me.rbTwelveWeeksAgo.UseVisualStyleBackColor = True
        '
        'grpHistoryPeriod
        '
        Me.grpHistoryPeriod.Controls.Add(Me.rbWeeklyTotals)
        Me.grpHistoryPeriod.Controls.Add(Me.lblPoint)
        Me.grpHistoryPeriod.Controls.Add(Me.nudPointSelect)
        Me.grpHistoryPeriod.Controls.Add(Me.rbTwelveWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbElevenWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbTenWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbNineWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbEightWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbSevenWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbSixWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbFiveWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbFourWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbThreeWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbTwoWeeksAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbOneWeekAgo)
        Me.grpHistoryPeriod.Controls.Add(Me.rbCurrentWeek)
        Me.grpHistoryPeriod.Location = New System.Drawing.Point(12, 12)
        Me.grpHistoryPeriod.Name = "grpHistoryPeriod"
        Me.grpHistoryPeriod.Size = New System.Drawing.Size(200, 439)
        Me.grpHistoryPeriod.TabIndex = 15
        Me.grpHistoryPeriod.TabStop = False
        Me.grpHistoryPeriod.Text = "History Period"
        '
        'lblPoint
        '
        Me.lblPoint.Location = New System.Drawing.Point(10, 41)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.Size = New System.Drawing.Size(55, 13)
        Me.lblPoint.TabIndex = 20
        Me.lblPoint.Text = "Point"
        Me.lblPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudPointSelect
        '
        Me.nudPointSelect.Location = New System.Drawing.Point(72, 39)
        Me.nudPointSelect.Name = "nudPointSelect"
        Me.nudPointSelect.Size = New System.Drawing.Size(38, 20)
        Me.nudPointSelect.TabIndex = 19
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(12, 487)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(75, 23)
        Me.btnRead.TabIndex = 18
        Me.btnRead.Text = "&Read"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(93, 487)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'tblHistoryData
        '
        Me.tblHistoryData.AutoSize = True
        Me.tblHistoryData.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblHistoryData.ColumnCount = 4
        Me.tblHistoryData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblHistoryData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblHistoryData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblHistoryData.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tblHistoryData.Controls.Add(Me.lblHeading2, 0, 1)
        Me.tblHistoryData.Controls.Add(Me.lblHeading1, 0, 0)
        Me.tblHistoryData.Controls.Add(Me.lblHeadingD, 3, 2)
        Me.tblHistoryData.Controls.Add(Me.lblHeadingC, 2, 2)
        Me.tblHistoryData.Controls.Add(Me.lblHeadingB, 1, 2)
        Me.tblHistoryData.Controls.Add(Me.lblHeadingA, 0, 2)
        Me.tblHistoryData.Cursor = System.Windows.Forms.Cursors.Default
        Me.tblHistoryData.Location = New System.Drawing.Point(218, 10)
        Me.tblHistoryData.Name = "tblHistoryData"
        Me.tblHistoryData.Padding = New System.Windows.Forms.Padding(10)
        Me.tblHistoryData.RowCount = 3
        Me.tblHistoryData.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblHistoryData.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblHistoryData.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tblHistoryData.Size = New System.Drawing.Size(359, 84)
        Me.tblHistoryData.TabIndex = 19
        Me.tblHistoryData.Visible = False
        '
        'lblHeading2
        '
        Me.lblHeading2.AutoSize = True
        Me.tblHistoryData.SetColumnSpan(Me.lblHeading2, 4)
        Me.lblHeading2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading2.Location = New System.Drawing.Point(14, 32)
        Me.lblHeading2.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblHeading2.Name = "lblHeading2"
        Me.lblHeading2.Size = New System.Drawing.Size(331, 20)
        Me.lblHeading2.TabIndex = 20
        Me.lblHeading2.Text = "PURGE POINT"
        Me.lblHeading2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeading2.Visible = False
        '
        'lblHeading1
        '
        Me.lblHeading1.AutoSize = True
        Me.tblHistoryData.SetColumnSpan(Me.lblHeading1, 4)
        Me.lblHeading1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeading1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading1.Location = New System.Drawing.Point(14, 11)
        Me.lblHeading1.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblHeading1.Name = "lblHeading1"
        Me.lblHeading1.Size = New System.Drawing.Size(331, 20)
        Me.lblHeading1.TabIndex = 7
        Me.lblHeading1.Text = "HISTORY PERIOD"
        Me.lblHeading1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeading1.Visible = False
        '
        'rbWeeklyTotals
        '
        Me.rbWeeklyTotals.AutoSize = True
        Me.rbWeeklyTotals.Location = New System.Drawing.Point(19, 364)
        Me.rbWeeklyTotals.Name = "rbWeeklyTotals"
        Me.rbWeeklyTotals.Size = New System.Drawing.Size(93, 17)
        Me.rbWeeklyTotals.TabIndex = 21
        Me.rbWeeklyTotals.TabStop = True
        Me.rbWeeklyTotals.Text = "Weekly Totals"
        Me.rbWeeklyTotals.UseVisualStyleBackColor = True
        '
        'lblHeadingA
        '
        Me.lblHeadingA.AutoSize = True
        Me.lblHeadingA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeadingA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadingA.Location = New System.Drawing.Point(14, 53)
        Me.lblHeadingA.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblHeadingA.Name = "lblHeadingA"
        Me.lblHeadingA.Size = New System.Drawing.Size(77, 20)
        Me.lblHeadingA.TabIndex = 5
        Me.lblHeadingA.Text = "DAY"
        Me.lblHeadingA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeadingA.Visible = False
        '
        'lblHeadingB
        '
        Me.lblHeadingB.AutoSize = True
        Me.lblHeadingB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeadingB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadingB.Location = New System.Drawing.Point(98, 53)
        Me.lblHeadingB.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblHeadingB.Name = "lblHeadingB"
        Me.lblHeadingB.Size = New System.Drawing.Size(77, 20)
        Me.lblHeadingB.TabIndex = 4
        Me.lblHeadingB.Text = "VENTS"
        Me.lblHeadingB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeadingB.Visible = False
        '
        'lblHeadingC
        '
        Me.lblHeadingC.AutoSize = True
        Me.lblHeadingC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeadingC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadingC.Location = New System.Drawing.Point(182, 53)
        Me.lblHeadingC.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblHeadingC.Name = "lblHeadingC"
        Me.lblHeadingC.Size = New System.Drawing.Size(77, 20)
        Me.lblHeadingC.TabIndex = 1
        Me.lblHeadingC.Text = "TIME"
        Me.lblHeadingC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeadingC.Visible = False
        '
        'lblHeadingD
        '
        Me.lblHeadingD.AutoSize = True
        Me.lblHeadingD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeadingD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeadingD.Location = New System.Drawing.Point(266, 53)
        Me.lblHeadingD.MinimumSize = New System.Drawing.Size(0, 20)
        Me.lblHeadingD.Name = "lblHeadingD"
        Me.lblHeadingD.Size = New System.Drawing.Size(79, 20)
        Me.lblHeadingD.TabIndex = 2
        Me.lblHeadingD.Text = "LOSS (lb)"
        Me.lblHeadingD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHeadingD.Visible = False
        '
        'pbProcessing
        '
        Me.pbProcessing.Location = New System.Drawing.Point(12, 458)
        Me.pbProcessing.Name = "pbProcessing"
        Me.pbProcessing.Size = New System.Drawing.Size(200, 23)
        Me.pbProcessing.TabIndex = 20
        '
        'HistoryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(584, 522)
        Me.Controls.Add(Me.pbProcessing)
        Me.Controls.Add(Me.tblHistoryData)
        Me.Controls.Add(Me.grpHistoryPeriod)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 560)
        Me.Name = "HistoryForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "History"
        Me.TopMost = True
        Me.grpHistoryPeriod.ResumeLayout(False)
        Me.grpHistoryPeriod.PerformLayout()
        CType(Me.nudPointSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblHistoryData.ResumeLayout(False)
        Me.tblHistoryData.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbCurrentWeek As System.Windows.Forms.RadioButton
    Friend WithEvents rbOneWeekAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbTwoWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbThreeWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbFourWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbFiveWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbSixWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbSevenWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbEightWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbNineWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbTenWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbElevenWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents rbTwelveWeeksAgo As System.Windows.Forms.RadioButton
    Friend WithEvents grpHistoryPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents lblPoint As System.Windows.Forms.Label
    Friend WithEvents nudPointSelect As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnRead As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tblHistoryData As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblHeading2 As System.Windows.Forms.Label
    Friend WithEvents lblHeading1 As System.Windows.Forms.Label
    Friend WithEvents rbWeeklyTotals As System.Windows.Forms.RadioButton
    Friend WithEvents lblHeadingD As System.Windows.Forms.Label
    Friend WithEvents lblHeadingC As System.Windows.Forms.Label
    Friend WithEvents lblHeadingB As System.Windows.Forms.Label
    Friend WithEvents lblHeadingA As System.Windows.Forms.Label
    Friend WithEvents pbProcessing As System.Windows.Forms.ProgressBar
End Class
