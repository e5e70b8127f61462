' Stand-in for the third-party "Symbol Factory .NET" symbol control (SymbolFactoryDotNet.StandardControl)
' and its DebugClass. This is NOT the original control: it is a small replacement written from how
' PROBE_GATEWAY's tank forms use it, because the original (and its symbol library) cannot be had.
'
' It does not draw the library symbol; it shows the symbol's value (AnalogValue1) as text in FillColor.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports SymbolFactoryNetEngine

Namespace SymbolFactoryDotNet

    ''' <summary>Opaque design-time data the designers hand to StandardControl.DebugData (not kept).</summary>
    Public Class DebugClass
        Public Sub New(data As String)
        End Sub
    End Class

    Public Class StandardControl
        Inherits Control
        Implements ISupportInitialize

        Private _analogValue As Double
        Private _fillColor As Color = Color.Green

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property BandsCollection As New List(Of Band)

        Public Property AnalogIntValue1 As Short
        Public Property BackStyle As BackStyleOptions = BackStyleOptions.Transparent
        Public Property BlinkColor As Color = Color.Red
        Public Property Category As String
        Public Property DebugData As DebugClass
        Public Property SymbolHandle As Long

        Public Property AnalogValue1 As Double
            Get
                Return _analogValue
            End Get
            Set(value As Double)
                _analogValue = value
                Invalidate()
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim text As String = _analogValue.ToString("0.##")
            Using b As New SolidBrush(_fillColor), sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Center
                e.Graphics.DrawString(text, Font, b, ClientRectangle, sf)
            End Using
        End Sub

    End Class

End Namespace
