''' <summary>
''' The log window. Mainform.AddLog appends time-stamped entries to txt_log through the default
''' instance, and Mainform keeps the window 5 pixels below itself.
''' </summary>
Public Class log

End Class
