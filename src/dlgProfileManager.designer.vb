<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgProfileManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgProfileManager))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.nudInstance = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.nudDistance = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbExecuteImmediately = New System.Windows.Forms.CheckBox
        Me.pnlExecutionStartTime = New System.Windows.Forms.Panel
        Me.dtpExecutionStartTime = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.gbSelectMode = New System.Windows.Forms.GroupBox
        Me.cbDuration = New System.Windows.Forms.CheckBox
        Me.cbInterval = New System.Windows.Forms.CheckBox
        Me.cbChunkSize = New System.Windows.Forms.CheckBox
        Me.gbOrderParams = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbIntervalSeconds = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbIntervalMinutes = New System.Windows.Forms.RadioButton
        Me.lDurationUnit = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.rbDurationSeconds = New System.Windows.Forms.RadioButton
        Me.rbDurationMinutes = New System.Windows.Forms.RadioButton
        Me.nudDuration = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudTimeInterval = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.nudChunkSize = New System.Windows.Forms.NumericUpDown
        Me.cbPercent_ChunkSize = New System.Windows.Forms.CheckBox
        Me.lIntervalUnit = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudInstance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExecutionStartTime.SuspendLayout()
        Me.gbSelectMode.SuspendLayout()
        Me.gbOrderParams.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudChunkSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(158, 401)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(164, 29)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnCancel.Location = New System.Drawing.Point(86, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(4, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'nudInstance
        '
        Me.nudInstance.Location = New System.Drawing.Point(205, 7)
        Me.nudInstance.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudInstance.Name = "nudInstance"
        Me.nudInstance.Size = New System.Drawing.Size(77, 20)
        Me.nudInstance.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(191, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Algo order application instance :"
        '
        'nudDistance
        '
        Me.nudDistance.Location = New System.Drawing.Point(149, 188)
        Me.nudDistance.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudDistance.Name = "nudDistance"
        Me.nudDistance.Size = New System.Drawing.Size(77, 20)
        Me.nudDistance.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(78, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Distance :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(230, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Tick(s)"
        '
        'cbExecuteImmediately
        '
        Me.cbExecuteImmediately.AutoSize = True
        Me.cbExecuteImmediately.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cbExecuteImmediately.Checked = True
        Me.cbExecuteImmediately.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbExecuteImmediately.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbExecuteImmediately.Location = New System.Drawing.Point(11, 223)
        Me.cbExecuteImmediately.Name = "cbExecuteImmediately"
        Me.cbExecuteImmediately.Size = New System.Drawing.Size(150, 17)
        Me.cbExecuteImmediately.TabIndex = 21
        Me.cbExecuteImmediately.Text = "Execute Immediately :"
        Me.cbExecuteImmediately.UseVisualStyleBackColor = True
        '
        'pnlExecutionStartTime
        '
        Me.pnlExecutionStartTime.Controls.Add(Me.dtpExecutionStartTime)
        Me.pnlExecutionStartTime.Controls.Add(Me.Label6)
        Me.pnlExecutionStartTime.Location = New System.Drawing.Point(5, 249)
        Me.pnlExecutionStartTime.Name = "pnlExecutionStartTime"
        Me.pnlExecutionStartTime.Size = New System.Drawing.Size(333, 31)
        Me.pnlExecutionStartTime.TabIndex = 22
        '
        'dtpExecutionStartTime
        '
        Me.dtpExecutionStartTime.CustomFormat = "M/dd/yyyy h:mm:ss tt"
        Me.dtpExecutionStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpExecutionStartTime.Location = New System.Drawing.Point(136, 5)
        Me.dtpExecutionStartTime.Name = "dtpExecutionStartTime"
        Me.dtpExecutionStartTime.Size = New System.Drawing.Size(195, 20)
        Me.dtpExecutionStartTime.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Execution Start Time :"
        '
        'gbSelectMode
        '
        Me.gbSelectMode.Controls.Add(Me.cbDuration)
        Me.gbSelectMode.Controls.Add(Me.cbInterval)
        Me.gbSelectMode.Controls.Add(Me.cbChunkSize)
        Me.gbSelectMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbSelectMode.Location = New System.Drawing.Point(11, 36)
        Me.gbSelectMode.Name = "gbSelectMode"
        Me.gbSelectMode.Size = New System.Drawing.Size(344, 53)
        Me.gbSelectMode.TabIndex = 23
        Me.gbSelectMode.TabStop = False
        Me.gbSelectMode.Text = "Input mode selection"
        '
        'cbDuration
        '
        Me.cbDuration.AutoSize = True
        Me.cbDuration.Location = New System.Drawing.Point(257, 23)
        Me.cbDuration.Name = "cbDuration"
        Me.cbDuration.Size = New System.Drawing.Size(74, 17)
        Me.cbDuration.TabIndex = 2
        Me.cbDuration.Text = "Duration"
        Me.cbDuration.UseVisualStyleBackColor = True
        '
        'cbInterval
        '
        Me.cbInterval.AutoSize = True
        Me.cbInterval.Checked = True
        Me.cbInterval.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbInterval.Location = New System.Drawing.Point(131, 23)
        Me.cbInterval.Name = "cbInterval"
        Me.cbInterval.Size = New System.Drawing.Size(100, 17)
        Me.cbInterval.TabIndex = 1
        Me.cbInterval.Text = "Time Interval"
        Me.cbInterval.UseVisualStyleBackColor = True
        '
        'cbChunkSize
        '
        Me.cbChunkSize.AutoSize = True
        Me.cbChunkSize.Checked = True
        Me.cbChunkSize.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbChunkSize.Location = New System.Drawing.Point(15, 23)
        Me.cbChunkSize.Name = "cbChunkSize"
        Me.cbChunkSize.Size = New System.Drawing.Size(90, 17)
        Me.cbChunkSize.TabIndex = 0
        Me.cbChunkSize.Text = "Chunk Size"
        Me.cbChunkSize.UseVisualStyleBackColor = True
        '
        'gbOrderParams
        '
        Me.gbOrderParams.Controls.Add(Me.Panel1)
        Me.gbOrderParams.Controls.Add(Me.lDurationUnit)
        Me.gbOrderParams.Controls.Add(Me.Label7)
        Me.gbOrderParams.Controls.Add(Me.rbDurationSeconds)
        Me.gbOrderParams.Controls.Add(Me.rbDurationMinutes)
        Me.gbOrderParams.Controls.Add(Me.nudDuration)
        Me.gbOrderParams.Controls.Add(Me.Label5)
        Me.gbOrderParams.Controls.Add(Me.pnlExecutionStartTime)
        Me.gbOrderParams.Controls.Add(Me.cbExecuteImmediately)
        Me.gbOrderParams.Controls.Add(Me.nudTimeInterval)
        Me.gbOrderParams.Controls.Add(Me.Label14)
        Me.gbOrderParams.Controls.Add(Me.nudChunkSize)
        Me.gbOrderParams.Controls.Add(Me.cbPercent_ChunkSize)
        Me.gbOrderParams.Controls.Add(Me.lIntervalUnit)
        Me.gbOrderParams.Controls.Add(Me.Label3)
        Me.gbOrderParams.Controls.Add(Me.Label1)
        Me.gbOrderParams.Controls.Add(Me.Label4)
        Me.gbOrderParams.Controls.Add(Me.nudDistance)
        Me.gbOrderParams.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbOrderParams.Location = New System.Drawing.Point(11, 95)
        Me.gbOrderParams.Name = "gbOrderParams"
        Me.gbOrderParams.Size = New System.Drawing.Size(344, 300)
        Me.gbOrderParams.TabIndex = 24
        Me.gbOrderParams.TabStop = False
        Me.gbOrderParams.Text = "Order input parameters"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbIntervalSeconds)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.rbIntervalMinutes)
        Me.Panel1.Location = New System.Drawing.Point(53, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(263, 33)
        Me.Panel1.TabIndex = 31
        '
        'rbIntervalSeconds
        '
        Me.rbIntervalSeconds.AutoSize = True
        Me.rbIntervalSeconds.Checked = True
        Me.rbIntervalSeconds.Location = New System.Drawing.Point(177, 8)
        Me.rbIntervalSeconds.Name = "rbIntervalSeconds"
        Me.rbIntervalSeconds.Size = New System.Drawing.Size(82, 17)
        Me.rbIntervalSeconds.TabIndex = 29
        Me.rbIntervalSeconds.TabStop = True
        Me.rbIntervalSeconds.Text = "Second(s)"
        Me.rbIntervalSeconds.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Interval unit:"
        '
        'rbIntervalMinutes
        '
        Me.rbIntervalMinutes.AutoSize = True
        Me.rbIntervalMinutes.Location = New System.Drawing.Point(96, 8)
        Me.rbIntervalMinutes.Name = "rbIntervalMinutes"
        Me.rbIntervalMinutes.Size = New System.Drawing.Size(77, 17)
        Me.rbIntervalMinutes.TabIndex = 28
        Me.rbIntervalMinutes.Text = "Minute(s)"
        Me.rbIntervalMinutes.UseVisualStyleBackColor = True
        '
        'lDurationUnit
        '
        Me.lDurationUnit.AutoSize = True
        Me.lDurationUnit.Location = New System.Drawing.Point(230, 159)
        Me.lDurationUnit.Name = "lDurationUnit"
        Me.lDurationUnit.Size = New System.Drawing.Size(59, 13)
        Me.lDurationUnit.TabIndex = 27
        Me.lDurationUnit.Text = "Minute(s)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(59, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Duration unit:"
        '
        'rbDurationSeconds
        '
        Me.rbDurationSeconds.AutoSize = True
        Me.rbDurationSeconds.Location = New System.Drawing.Point(232, 124)
        Me.rbDurationSeconds.Name = "rbDurationSeconds"
        Me.rbDurationSeconds.Size = New System.Drawing.Size(82, 17)
        Me.rbDurationSeconds.TabIndex = 25
        Me.rbDurationSeconds.Text = "Second(s)"
        Me.rbDurationSeconds.UseVisualStyleBackColor = True
        '
        'rbDurationMinutes
        '
        Me.rbDurationMinutes.AutoSize = True
        Me.rbDurationMinutes.Checked = True
        Me.rbDurationMinutes.Location = New System.Drawing.Point(150, 124)
        Me.rbDurationMinutes.Name = "rbDurationMinutes"
        Me.rbDurationMinutes.Size = New System.Drawing.Size(77, 17)
        Me.rbDurationMinutes.TabIndex = 24
        Me.rbDurationMinutes.TabStop = True
        Me.rbDurationMinutes.Text = "Minute(s)"
        Me.rbDurationMinutes.UseVisualStyleBackColor = True
        '
        'nudDuration
        '
        Me.nudDuration.Location = New System.Drawing.Point(149, 155)
        Me.nudDuration.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.nudDuration.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDuration.Name = "nudDuration"
        Me.nudDuration.Size = New System.Drawing.Size(78, 20)
        Me.nudDuration.TabIndex = 23
        Me.nudDuration.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(80, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Duration :"
        '
        'nudTimeInterval
        '
        Me.nudTimeInterval.Location = New System.Drawing.Point(149, 92)
        Me.nudTimeInterval.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.nudTimeInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTimeInterval.Name = "nudTimeInterval"
        Me.nudTimeInterval.Size = New System.Drawing.Size(77, 20)
        Me.nudTimeInterval.TabIndex = 3
        Me.nudTimeInterval.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(64, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Chunk Size :"
        '
        'nudChunkSize
        '
        Me.nudChunkSize.Location = New System.Drawing.Point(149, 23)
        Me.nudChunkSize.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nudChunkSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudChunkSize.Name = "nudChunkSize"
        Me.nudChunkSize.Size = New System.Drawing.Size(77, 20)
        Me.nudChunkSize.TabIndex = 1
        Me.nudChunkSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbPercent_ChunkSize
        '
        Me.cbPercent_ChunkSize.AutoSize = True
        Me.cbPercent_ChunkSize.CheckAlign = System.Drawing.ContentAlignment.BottomRight
        Me.cbPercent_ChunkSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cbPercent_ChunkSize.Location = New System.Drawing.Point(230, 25)
        Me.cbPercent_ChunkSize.Name = "cbPercent_ChunkSize"
        Me.cbPercent_ChunkSize.Size = New System.Drawing.Size(49, 17)
        Me.cbPercent_ChunkSize.TabIndex = 2
        Me.cbPercent_ChunkSize.Text = "in %"
        Me.cbPercent_ChunkSize.UseVisualStyleBackColor = True
        '
        'lIntervalUnit
        '
        Me.lIntervalUnit.AutoSize = True
        Me.lIntervalUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lIntervalUnit.Location = New System.Drawing.Point(232, 96)
        Me.lIntervalUnit.Name = "lIntervalUnit"
        Me.lIntervalUnit.Size = New System.Drawing.Size(64, 13)
        Me.lIntervalUnit.TabIndex = 16
        Me.lIntervalUnit.Text = "Second(s)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Time Interval :"
        '
        'dlgProfileManager
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(366, 449)
        Me.Controls.Add(Me.gbOrderParams)
        Me.Controls.Add(Me.gbSelectMode)
        Me.Controls.Add(Me.nudInstance)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgProfileManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TWAP Profile Manager"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nudInstance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDistance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExecutionStartTime.ResumeLayout(False)
        Me.pnlExecutionStartTime.PerformLayout()
        Me.gbSelectMode.ResumeLayout(False)
        Me.gbSelectMode.PerformLayout()
        Me.gbOrderParams.ResumeLayout(False)
        Me.gbOrderParams.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudChunkSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents nudInstance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nudDistance As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbExecuteImmediately As System.Windows.Forms.CheckBox
    Friend WithEvents pnlExecutionStartTime As System.Windows.Forms.Panel
    Friend WithEvents dtpExecutionStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents gbSelectMode As System.Windows.Forms.GroupBox
    Friend WithEvents cbDuration As System.Windows.Forms.CheckBox
    Friend WithEvents cbInterval As System.Windows.Forms.CheckBox
    Friend WithEvents cbChunkSize As System.Windows.Forms.CheckBox
    Friend WithEvents gbOrderParams As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rbDurationSeconds As System.Windows.Forms.RadioButton
    Friend WithEvents rbDurationMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents nudTimeInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents nudChunkSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbPercent_ChunkSize As System.Windows.Forms.CheckBox
    Friend WithEvents lIntervalUnit As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lDurationUnit As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbIntervalSeconds As System.Windows.Forms.RadioButton
    Friend WithEvents rbIntervalMinutes As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
