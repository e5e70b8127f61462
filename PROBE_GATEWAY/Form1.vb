' Windows Forms window that holds TCP networking state next to its designer-declared controls. A
' TcpClient is created with the form, while networkStream, SR and SW start as Nothing and must be
' assigned before use. Two delegate fields bind receive_thread and error_thread when the form is
' built.
Imports LarcomAndYoung.Windows.Forms
Imports tank_distance_module.Global_declarations
Imports System.Math
Imports System.Net.Sockets
Imports System.IO
Imports System.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' P/Invoke declaration of the Win32 FlashWindow call: a nonzero bInvert toggles the flash
    ''' state of the window's caption for the given handle.
    ''' </summary>
    Declare Function FlashWindow Lib "user32" (ByVal hwnd As Integer, ByVal bInvert As Integer) As Integer

    ''' <summary>
    ''' Bound to receive_thread by a field initializer, so the delegate exists before the
    ''' constructor body runs.
    ''' </summary>
    Public srPORT As myDelegate = New myDelegate(AddressOf receive_thread)
    Public srERROR As myDelegate = New myDelegate(AddressOf error_thread)
    ''' <summary>
    ''' Ten slots, indexes 0 through 9, each Nothing until a Button is stored in it.
    ''' </summary>
    Public COMMAND11(0 To 9) As Button

    Public SR As StreamReader
    Public SW As StreamWriter
    Public enc As Integer
    Public encd As Encoding
    ''' <summary>
    ''' Created unconnected along with the form, so one client instance is shared by every member of
    ''' this class.
    ''' </summary>
    Public tcpClient As New TcpClient()
    Public networkStream As NetworkStream

    ''' <summary>
    ''' In VB the field initializers above run before this body, so the delegates and tcpClient
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, handlers with Handles clauses attach on assignment;
    ''' each stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PASSWORDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents A_SETPOINT As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents silen As System.Windows.Forms.Button
    Friend WithEvents radar340 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MIDLEtank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SenderIPAddress As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataLoggingFileFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
