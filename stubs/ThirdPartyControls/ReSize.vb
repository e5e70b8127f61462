' Stand-in for the third-party "ReSize" form-resizing component (LarcomAndYoung.Windows.Forms.ReSize).
' This is NOT the original component: it is a small replacement written from how PROBE_GATEWAY's
' forms use it, because the original cannot be had.
'
' What it does: once the host form has a handle, every time the host is resized, each child control
' (and, inside panels, group boxes, tab controls and split containers, their children) gets its
' bounds scaled by the host's client size relative to InitialHostContainerWidth/Height (the designer
' client size). Each control's unscaled bounds are remembered the first time it is seen; if the
' program moves a control itself, its unscaled bounds are worked out again from where it now is.
' When an AutoSize host grows only to take in a control placed outside its client area, the controls
' are left as they are and that grown size becomes the base, so the growth does not feed itself.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace LarcomAndYoung.Windows.Forms

    Public Class ReSize
        Inherits Component

        Private _host As Control
        ' Bounds of each control at the base (designer) size, and the bounds this component last gave it.
        Private ReadOnly _original As New Dictionary(Of Control, Rectangle)
        Private ReadOnly _applied As New Dictionary(Of Control, Rectangle)
        ' Scale (host client size over designer size) in force the last time the controls were placed.
        Private _lastScaleX As Double = 1, _lastScaleY As Double = 1
        Private _tracking As Boolean
        Private _busy As Boolean

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property About As String
        Public Property AutoCenterFormOnLoad As Boolean
        Public Property Enabled As Boolean = True
        Public Property Tag As Object
        ''' <summary>Client width of the host at which the designer placed the controls.</summary>
        Public Property InitialHostContainerWidth As Double
        ''' <summary>Client height of the host at which the designer placed the controls.</summary>
        Public Property InitialHostContainerHeight As Double

        Public Property HostContainer As Control
            Get
                Return _host
            End Get
            Set(value As Control)
                If _host Is value Then Return
                If _host IsNot Nothing Then
                    RemoveHandler _host.HandleCreated, AddressOf Host_HandleCreated
                    RemoveHandler _host.Resize, AddressOf Host_Resize
                    If TypeOf _host Is Form Then RemoveHandler DirectCast(_host, Form).Load, AddressOf Host_Load
                End If
                _host = value
                _original.Clear()
                _applied.Clear()
                _tracking = False
                If _host IsNot Nothing Then
                    AddHandler _host.HandleCreated, AddressOf Host_HandleCreated
                    AddHandler _host.Resize, AddressOf Host_Resize
                    If TypeOf _host Is Form Then AddHandler DirectCast(_host, Form).Load, AddressOf Host_Load
                    If _host.IsHandleCreated Then StartTracking()
                End If
            End Set
        End Property

        Private Function BaseWidth() As Double
            If InitialHostContainerWidth > 0 Then Return InitialHostContainerWidth
            Return Math.Max(1, _host.ClientSize.Width)
        End Function

        Private Function BaseHeight() As Double
            If InitialHostContainerHeight > 0 Then Return InitialHostContainerHeight
            Return Math.Max(1, _host.ClientSize.Height)
        End Function

        ' Resizes seen while the form is still being built (before it has a handle) are ignored: the
        ' controls are then still at their designer bounds, or were scaled together with the form by
        ' the runtime's own font scaling. The scale in force from here on is the host's current
        ' client size over the designer size.
        Private Sub StartTracking()
            If _tracking OrElse _host Is Nothing Then Return
            If InitialHostContainerWidth <= 0 Then InitialHostContainerWidth = _host.ClientSize.Width
            If InitialHostContainerHeight <= 0 Then InitialHostContainerHeight = _host.ClientSize.Height
            If _host.ClientSize.Width > 0 AndAlso _host.ClientSize.Height > 0 Then
                _lastScaleX = _host.ClientSize.Width / BaseWidth()
                _lastScaleY = _host.ClientSize.Height / BaseHeight()
            End If
            _tracking = True
        End Sub

        Private Sub Host_HandleCreated(sender As Object, e As EventArgs)
            StartTracking()
        End Sub

        Private Sub Host_Load(sender As Object, e As EventArgs)
            StartTracking()
            If AutoCenterFormOnLoad AndAlso TypeOf _host Is Form Then
                Dim f As Form = DirectCast(_host, Form)
                Dim area As Rectangle = Screen.FromControl(f).WorkingArea
                f.Location = New Point(area.Left + (area.Width - f.Width) \ 2, area.Top + (area.Height - f.Height) \ 2)
            End If
        End Sub

        Private Sub Host_Resize(sender As Object, e As EventArgs)
            If Not Enabled OrElse Not _tracking OrElse _busy OrElse _host Is Nothing Then Return
            Dim w As Integer = _host.ClientSize.Width, h As Integer = _host.ClientSize.Height
            If w <= 0 OrElse h <= 0 Then Return ' minimised
            ' An AutoSize host that only grew to take in a control outside its client area (each side that grew is now
            ' its preferred size) keeps its controls where they are: the base grows with it, so the scale stays.
            Dim lastW As Long = Math.Round(_lastScaleX * BaseWidth()), lastH As Long = Math.Round(_lastScaleY * BaseHeight())
            If _host.AutoSize AndAlso (w > lastW OrElse h > lastH) AndAlso (w <= lastW OrElse _host.Width = _host.PreferredSize.Width) AndAlso
                    (h <= lastH OrElse _host.Height = _host.PreferredSize.Height) Then
                InitialHostContainerWidth = w / _lastScaleX
                InitialHostContainerHeight = h / _lastScaleY
                Return
            End If
            Dim sx As Double = w / BaseWidth(), sy As Double = h / BaseHeight()
            _busy = True
            _host.SuspendLayout()
            Try
                ScaleChildren(_host, sx, sy)
            Finally
                _host.ResumeLayout()
                _busy = False
            End Try
            _lastScaleX = sx
            _lastScaleY = sy
        End Sub

        Private Sub ScaleChildren(parent As Control, sx As Double, sy As Double)
            For Each c As Control In parent.Controls
                If Not LaidOutByParent(c) Then
                    Dim orig As Rectangle
                    Dim last As Rectangle
                    If Not _original.TryGetValue(c, orig) OrElse Not _applied.TryGetValue(c, last) OrElse last <> c.Bounds Then
                        ' First time seen, or moved by the program: its bounds belong to the previous scale.
                        orig = Unscale(c.Bounds, _lastScaleX, _lastScaleY)
                        _original(c) = orig
                    End If
                    c.Bounds = New Rectangle(CInt(Math.Round(orig.X * sx)), CInt(Math.Round(orig.Y * sy)),
                                             CInt(Math.Round(orig.Width * sx)), CInt(Math.Round(orig.Height * sy)))
                    _applied(c) = c.Bounds
                End If
                If IsContainer(c) Then ScaleChildren(c, sx, sy)
            Next
        End Sub

        Private Shared Function Unscale(r As Rectangle, sx As Double, sy As Double) As Rectangle
            If sx <= 0 Then sx = 1
            If sy <= 0 Then sy = 1
            Return New Rectangle(CInt(Math.Round(r.X / sx)), CInt(Math.Round(r.Y / sy)),
                                 CInt(Math.Round(r.Width / sx)), CInt(Math.Round(r.Height / sy)))
        End Function

        ' Only plain containers are walked into: composite controls (e.g. up-down boxes) keep their
        ' own inner layout.
        Private Shared Function IsContainer(c As Control) As Boolean
            Return TypeOf c Is Panel OrElse TypeOf c Is GroupBox OrElse TypeOf c Is TabControl OrElse TypeOf c Is SplitContainer
        End Function

        Private Shared Function LaidOutByParent(c As Control) As Boolean
            Return c.Dock <> DockStyle.None OrElse TypeOf c.Parent Is TabControl OrElse TypeOf c.Parent Is SplitContainer OrElse
                TypeOf c.Parent Is FlowLayoutPanel OrElse TypeOf c.Parent Is TableLayoutPanel
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then HostContainer = Nothing
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
