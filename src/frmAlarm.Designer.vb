<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarm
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
        Me.lblCurTime = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StartTime = New System.Windows.Forms.DateTimePicker()
        Me.btnAlarmSet = New System.Windows.Forms.Button()
        Me.btnAlarmCANCEL = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lblAlarm = New System.Windows.Forms.Label()
        Me.grpbxAlarm = New System.Windows.Forms.GroupBox()
        Me.lblCurDate = New System.Windows.Forms.Label()
        Me.EndTime = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpbxAlarm.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCurTime
        '
        Me.lblCurTime.Location = New System.Drawing.Point(108, 32)
        Me.lblCurTime.Name = "lblCurTime"
        Me.lblCurTime.Size = New System.Drawing.Size(59, 15)
        Me.lblCurTime.TabIndex = 0
        Me.lblCurTime.Text = "00:00:00"
        Me.lblCurTime.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Current Time:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(120, 217)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 13)
        Me.Label4.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(128, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "StartTime:"
        '
        'StartTime
        '
        Me.StartTime.Checked = False
        Me.StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.StartTime.Location = New System.Drawing.Point(108, 67)
        Me.StartTime.Name = "StartTime"
        Me.StartTime.Size = New System.Drawing.Size(97, 21)
        Me.StartTime.TabIndex = 7
        '
        'btnAlarmSet
        '
        Me.btnAlarmSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlarmSet.Location = New System.Drawing.Point(86, 164)
        Me.btnAlarmSet.Name = "btnAlarmSet"
        Me.btnAlarmSet.Size = New System.Drawing.Size(131, 23)
        Me.btnAlarmSet.TabIndex = 8
        Me.btnAlarmSet.Text = "Set Auto-Timer"
        Me.btnAlarmSet.UseVisualStyleBackColor = True
        '
        'btnAlarmCANCEL
        '
        Me.btnAlarmCANCEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlarmCANCEL.ForeColor = System.Drawing.Color.Red
        Me.btnAlarmCANCEL.Location = New System.Drawing.Point(86, 164)
        Me.btnAlarmCANCEL.Name = "btnAlarmCANCEL"
        Me.btnAlarmCANCEL.Size = New System.Drawing.Size(131, 23)
        Me.btnAlarmCANCEL.TabIndex = 9
        Me.btnAlarmCANCEL.Text = "Cancel Auto-Timer"
        Me.btnAlarmCANCEL.UseVisualStyleBackColor = True
        Me.btnAlarmCANCEL.Visible = False
        '
        'lblAlarm
        '
        Me.lblAlarm.Location = New System.Drawing.Point(42, 204)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.Size = New System.Drawing.Size(221, 59)
        Me.lblAlarm.TabIndex = 10
        Me.lblAlarm.Text = "Set the time for AUTO Control to start and end.  You may cancel the alarm prior t" & _
            "o or after the set time.  All functions will be turned OFF if canceled or at the" & _
            " end time."
        '
        'grpbxAlarm
        '
        Me.grpbxAlarm.Controls.Add(Me.lblCurDate)
        Me.grpbxAlarm.Controls.Add(Me.EndTime)
        Me.grpbxAlarm.Controls.Add(Me.Label1)
        Me.grpbxAlarm.Controls.Add(Me.StartTime)
        Me.grpbxAlarm.Controls.Add(Me.lblCurTime)
        Me.grpbxAlarm.Controls.Add(Me.Label3)
        Me.grpbxAlarm.Controls.Add(Me.Label6)
        Me.grpbxAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbxAlarm.Location = New System.Drawing.Point(12, 12)
        Me.grpbxAlarm.Name = "grpbxAlarm"
        Me.grpbxAlarm.Size = New System.Drawing.Size(251, 142)
        Me.grpbxAlarm.TabIndex = 11
        Me.grpbxAlarm.TabStop = False
        Me.grpbxAlarm.Text = "Auto-timer Settings"
        '
        'lblCurDate
        '
        Me.lblCurDate.Location = New System.Drawing.Point(164, 32)
        Me.lblCurDate.Name = "lblCurDate"
        Me.lblCurDate.Size = New System.Drawing.Size(72, 15)
        Me.lblCurDate.TabIndex = 10
        Me.lblCurDate.Text = "00/00/0000"
        Me.lblCurDate.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCurDate.Visible = False
        '
        'EndTime
        '
        Me.EndTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.EndTime.Location = New System.Drawing.Point(108, 107)
        Me.EndTime.Name = "EndTime"
        Me.EndTime.Size = New System.Drawing.Size(97, 21)
        Me.EndTime.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "End Time:"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(226, 257)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(49, 23)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 297)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpbxAlarm)
        Me.Controls.Add(Me.lblAlarm)
        Me.Controls.Add(Me.btnAlarmCANCEL)
        Me.Controls.Add(Me.btnAlarmSet)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Name = "frmAlarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auto-timer Configuration"
        Me.grpbxAlarm.ResumeLayout(False)
        Me.grpbxAlarm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCurTime As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAlarmSet As System.Windows.Forms.Button
    Friend WithEvents btnAlarmCANCEL As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents lblAlarm As System.Windows.Forms.Label
    Friend WithEvents grpbxAlarm As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents EndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCurDate As System.Windows.Forms.Label
End Class
