<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.btnProfileManager = New System.Windows.Forms.Button
        Me.lblAppMode = New System.Windows.Forms.Label
        Me.lstMessages = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'btnProfileManager
        '
        Me.btnProfileManager.Location = New System.Drawing.Point(12, 12)
        Me.btnProfileManager.Name = "btnProfileManager"
        Me.btnProfileManager.Size = New System.Drawing.Size(120, 23)
        Me.btnProfileManager.TabIndex = 0
        Me.btnProfileManager.Text = "Profile Manager..."
        Me.btnProfileManager.UseVisualStyleBackColor = True
        '
        'lblAppMode
        '
        Me.lblAppMode.AutoSize = True
        Me.lblAppMode.Location = New System.Drawing.Point(145, 17)
        Me.lblAppMode.Name = "lblAppMode"
        Me.lblAppMode.Size = New System.Drawing.Size(60, 13)
        Me.lblAppMode.TabIndex = 1
        Me.lblAppMode.Text = "App mode:"
        '
        'lstMessages
        '
        Me.lstMessages.Location = New System.Drawing.Point(12, 45)
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.Size = New System.Drawing.Size(460, 199)
        Me.lstMessages.TabIndex = 2
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 261)
        Me.Controls.Add(Me.lstMessages)
        Me.Controls.Add(Me.lblAppMode)
        Me.Controls.Add(Me.btnProfileManager)
        Me.Name = "frmMain"
        Me.Text = "Algorithmic Orders"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnProfileManager As System.Windows.Forms.Button
    Friend WithEvents lblAppMode As System.Windows.Forms.Label
    Friend WithEvents lstMessages As System.Windows.Forms.ListBox

End Class
