''' <summary>
''' Form1 hides it when the data link stops (Form1.Link ToolStripButton5_Click) and hides and closes
''' it when a sensor's alarm is disabled (Form1.FactorySettings Button15_Click); nothing in the tree shows it.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form
End Class
