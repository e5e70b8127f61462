' Stand-in for the third-party "Symbol Factory .NET" cutaway tank control
' (SymbolFactoryDotNet.CutawayControl). This is NOT the original control: it is a small replacement
' written from how PROBE_GATEWAY's tank forms use it, because the original cannot be had.
'
' It draws a tank outline whose inside is filled from the bottom up to Level percent in FillColor,
' the rest in EmptyColor. Bands are kept but not drawn.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports SymbolFactoryNetEngine

Namespace SymbolFactoryDotNet

    Public Class CutawayControl
        Inherits Control
        Implements ISupportInitialize

        Private _level As Double
        Private _fillColor As Color = Color.Blue
        Private _emptyColor As Color = Color.FromArgb(50, 50, 50)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property BandsCollection As New List(Of CutawayBands)

        Public Property BlinkColor As Color = Color.Red

        ''' <summary>Fill level in percent, kept between 0 and 100.</summary>
        Public Property Level As Double
            Get
                Return _level
            End Get
            Set(value As Double)
                If Double.IsNaN(value) Then value = 0
                value = Math.Max(0, Math.Min(100, value))
                If value <> _level Then
                    _level = value
                    Invalidate()
                End If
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

        Public Property EmptyColor As Color
            Get
                Return _emptyColor
            End Get
            Set(value As Color)
                _emptyColor = value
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
            Dim r As Rectangle = ClientRectangle
            r.Inflate(-2, -2)
            If r.Width < 4 OrElse r.Height < 4 Then Return
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            ' A standing cylinder: half ellipses as top and bottom, straight sides.
            Dim cap As Integer = Math.Max(4, Math.Min(r.Height \ 8, r.Width \ 3))
            Using tank As New GraphicsPath()
                tank.AddArc(r.Left, r.Top, r.Width, cap, 180, 180)
                tank.AddArc(r.Left, r.Bottom - cap, r.Width, cap, 0, 180)
                tank.CloseFigure()
                Using b As New SolidBrush(_emptyColor)
                    g.FillPath(b, tank)
                End Using
                Dim fillHeight As Integer = CInt(Math.Round(r.Height * _level / 100.0))
                If fillHeight > 0 Then
                    Dim oldClip As Region = g.Clip
                    g.SetClip(tank, CombineMode.Intersect)
                    Using b As New SolidBrush(_fillColor)
                        g.FillRectangle(b, r.Left, r.Bottom - fillHeight, r.Width + 1, fillHeight + 1)
                    End Using
                    g.Clip = oldClip
                End If
                Using p As New Pen(Color.DimGray, 2)
                    g.DrawPath(p, tank)
                End Using
            End Using
        End Sub

    End Class

End Namespace
