<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComPortConfig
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
        Me.lblconnect = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblconnect
        '
        Me.lblconnect.Location = New System.Drawing.Point(36, 25)
        Me.lblconnect.Name = "lblconnect"
        Me.lblconnect.Size = New System.Drawing.Size(243, 27)
        Me.lblconnect.TabIndex = 0
        Me.lblconnect.Text = "Please wait-looking for correct com port..."
        '
        'frmComPortConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(291, 77)
        Me.Controls.Add(Me.lblconnect)
        Me.Name = "frmComPortConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Com Port Configuration"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblconnect As System.Windows.Forms.Label

End Class
