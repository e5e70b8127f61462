' Part of the main form that declares a group of its menu items and removes the window's close
' button by adding a Win32 class style when the window is created. The two closing handlers have
' empty bodies, so closing follows the default form behaviour.
Imports System.Security.Cryptography
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.Win32
Imports SymbolFactoryInterfaces

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to these menu items' events through Handles clauses.
    ''' </summary>
    Public WithEvents prodcal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents range17 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents radar33 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents radar50 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents radar100 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents radar140 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents radar200 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents averagef As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents serialnumb As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents modbusunits As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents enbCBUT As System.Windows.Forms.ToolStripMenuItem

#Region " No Close Button "
    ''' <summary>
    ''' Windows Forms reads CreateParams when it creates the window handle, so the extra style only
    ''' takes effect for handles created after this override.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H200 is the Win32 CS_NOCLOSE class style, which disables the close button. Or keeps
            ' the base styles, so a base value of &H8 becomes &H208.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
#End Region

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' The body never sets e.Cancel, so closing is never blocked here.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

End Class
