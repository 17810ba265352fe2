Partial Class Mainform
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowProgress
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
        Me.lab_count = New System.Windows.Forms.Label()
        Me.but_stop = New System.Windows.Forms.Button()
        Me.timer_count = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lab_count
        '
        Me.lab_count.Location = New System.Drawing.Point(12, 15)
        Me.lab_count.Name = "lab_count"
        Me.lab_count.Size = New System.Drawing.Size(196, 20)
        Me.lab_count.TabIndex = 0
        Me.lab_count.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'but_stop
        '
        Me.but_stop.BackColor = System.Drawing.Color.Black
        Me.but_stop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_stop.ForeColor = System.Drawing.Color.White
        Me.but_stop.Location = New System.Drawing.Point(77, 45)
        Me.but_stop.Name = "but_stop"
        Me.but_stop.Size = New System.Drawing.Size(65, 25)
        Me.but_stop.TabIndex = 1
        Me.but_stop.Text = "Stop"
        Me.but_stop.UseVisualStyleBackColor = False
        '
        'timer_count
        '
        Me.timer_count.Interval = 100
        '
        'ShowProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(220, 90)
        Me.ControlBox = False
        Me.Controls.Add(Me.but_stop)
        Me.Controls.Add(Me.lab_count)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ShowProgress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transfer"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lab_count As System.Windows.Forms.Label
    Friend WithEvents but_stop As System.Windows.Forms.Button
    Friend WithEvents timer_count As System.Windows.Forms.Timer
End Class
End Class
