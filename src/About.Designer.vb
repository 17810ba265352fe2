<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.lab_name = New System.Windows.Forms.Label()
        Me.but_ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lab_name
        '
        Me.lab_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_name.Location = New System.Drawing.Point(12, 15)
        Me.lab_name.Name = "lab_name"
        Me.lab_name.Size = New System.Drawing.Size(256, 30)
        Me.lab_name.TabIndex = 0
        Me.lab_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'but_ok
        '
        Me.but_ok.BackColor = System.Drawing.Color.Black
        Me.but_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ok.ForeColor = System.Drawing.Color.White
        Me.but_ok.Location = New System.Drawing.Point(107, 55)
        Me.but_ok.Name = "but_ok"
        Me.but_ok.Size = New System.Drawing.Size(65, 25)
        Me.but_ok.TabIndex = 1
        Me.but_ok.Text = "OK"
        Me.but_ok.UseVisualStyleBackColor = False
        '
        'About
        '
        Me.AcceptButton = Me.but_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(280, 92)
        Me.Controls.Add(Me.but_ok)
        Me.Controls.Add(Me.lab_name)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About QuickDroid"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lab_name As System.Windows.Forms.Label
    Friend WithEvents but_ok As System.Windows.Forms.Button
End Class
