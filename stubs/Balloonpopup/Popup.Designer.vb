<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Popup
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
        Me.lab_text = New System.Windows.Forms.Label()
        Me.timer_close = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lab_text
        '
        Me.lab_text.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_text.Name = "lab_text"
        Me.lab_text.TabIndex = 0
        Me.lab_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timer_close
        '
        Me.timer_close.Enabled = True
        Me.timer_close.Interval = 3000
        '
        'Popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 60)
        Me.Controls.Add(Me.lab_text)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Popup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lab_text As System.Windows.Forms.Label
    Friend WithEvents timer_close As System.Windows.Forms.Timer
End Class
