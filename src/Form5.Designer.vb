<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(8)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File > Options > Check Webcam: lists the webcam's capture drivers and previews the first. When the camera connects, the alarm sounds and the status reads ""Unsecure""; when it refuses the connection, the status reads ""Secure""." & vbCrLf & vbCrLf & _
            "File > Options > Webcam Driver Immunizer > Disable: turns the immunizer off, so the webcam's driver is switched on again (""Unsecure"")." & vbCrLf & vbCrLf & _
            "File > Options > Webcam Driver Immunizer > Enable: turns the immunizer on, so the webcam's driver is switched off (""Secure"")." & vbCrLf & vbCrLf & _
            "Windows 10 Mode: Check Webcam opens Windows' Camera search instead of the preview." & vbCrLf & vbCrLf & _
            "File > Exit: closes the preview and the program."
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Help"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
