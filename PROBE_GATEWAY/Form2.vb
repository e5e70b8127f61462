''' <summary>
''' Form1 hides it when the data link stops (Form1.4 ToolStripButton5_Click) and hides and closes
''' it when a sensor's alarm is disabled (Form1.11 Button15_Click); nothing in the tree shows it.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form
End Class
