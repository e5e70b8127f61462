' Stand-in for the third-party ActiveX chart control wrapper (AxMSChart20Lib.AxMSChart) and its
' event argument types. This is NOT the original control: it is a small replacement written from how
' PROBE_GATEWAY's forms and modules use it, because the original cannot be had.
'
' It keeps a grid of rows x columns of numbers (a blank cell is not drawn) with row labels, draws each
' column as a line over the rows with the title and the Y range of the Y axis value scale, and
' raises PointSelected with the 1-based row nearest a mouse click (mouseFlags <> 0), or with the row
' given to SelectPart (mouseFlags = 0).
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Globalization
Imports System.Windows.Forms
Imports MSChart20Lib

Namespace AxMSChart20Lib

    ''' <summary>
    ''' Unlike the generated event arguments of the real control, which also carry series and cancel
    ''' fields, this stub passes only the row and mouse flags.
    ''' </summary>
    Public Class _DMSChartEvents_PointSelectedEvent
        Inherits EventArgs

        ''' <summary>1-based row of the selected point.</summary>
        Public dataPoint As Short
        ''' <summary>0 when selected by the program, otherwise the mouse button (1 left, 2 right, 4 middle).</summary>
        Public mouseFlags As Short

        Public Sub New(dataPoint As Short, mouseFlags As Short)
            Me.dataPoint = dataPoint
            Me.mouseFlags = mouseFlags
        End Sub
    End Class

    Public Class _DMSChartEvents_ChartSelectedEvent
        Inherits EventArgs
    End Class

    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly SeriesColors As Color() = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple}

        ' _values(row - 1)(column - 1); Double.NaN is a blank cell.
        Private ReadOnly _values As New List(Of List(Of Double))
        Private ReadOnly _labels As New List(Of String)
        Private _columnCount As Integer = 1
        Private _row As Integer = 1
        Private _column As Integer = 1
        Private _repaint As Boolean = True
        Private _selectedRow As Integer
        Private ReadOnly _plot As Plot
        Private ReadOnly _title As New Title

        Public Event PointSelected(sender As Object, e As _DMSChartEvents_PointSelectedEvent)
        Public Event ChartSelected(sender As Object, e As _DMSChartEvents_ChartSelectedEvent)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            _plot = New Plot(AddressOf Changed)
            _title.Changed = AddressOf Changed
            RowCount = 5
        End Sub

        ''' <summary>
        ''' Only stored in this stub, and never read, so assigning a data source does not fill the
        ''' grid as binding does on the real control.
        ''' </summary>
        Public Property DataSource As Object
        ''' <summary>
        ''' Only stored in this stub, and never read, whereas an ActiveX host applies the persisted
        ''' state it is given to the control.
        ''' </summary>
        Public Property OcxState As Object

        Public ReadOnly Property Plot As Plot
            Get
                Return _plot
            End Get
        End Property

        Public ReadOnly Property Title As Title
            Get
                Return _title
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return _values.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                While _values.Count > value
                    _values.RemoveAt(_values.Count - 1)
                    _labels.RemoveAt(_labels.Count - 1)
                End While
                While _values.Count < value
                    Dim cells As New List(Of Double)
                    For c As Integer = 1 To _columnCount
                        cells.Add(Double.NaN)
                    Next
                    _values.Add(cells)
                    _labels.Add("")
                End While
                Changed()
            End Set
        End Property

        ''' <summary>Current row (1-based) for Data and RowLabel.</summary>
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = Math.Max(1, value)
            End Set
        End Property

        ''' <summary>Current column (1-based) for Data.</summary>
        Public Property Column As Integer
            Get
                Return _column
            End Get
            Set(value As Integer)
                _column = Math.Max(1, value)
            End Set
        End Property

        Public Property RowLabel As String
            Get
                If _row > _values.Count Then Return ""
                Return _labels(_row - 1)
            End Get
            Set(value As String)
                EnsureCell()
                _labels(_row - 1) = If(value, "")
                Changed()
            End Set
        End Property

        ''' <summary>The cell at Row/Column: a number, or "" for a blank cell.</summary>
        Public Property Data As String
            Get
                If _row > _values.Count OrElse _column > _columnCount Then Return ""
                Dim v As Double = _values(_row - 1)(_column - 1)
                If Double.IsNaN(v) Then Return ""
                Return v.ToString(CultureInfo.CurrentCulture)
            End Get
            Set(value As String)
                EnsureCell()
                Dim v As Double = Double.NaN
                If value IsNot Nothing AndAlso value.Trim() <> "" Then
                    If Not Double.TryParse(value, NumberStyles.Float, CultureInfo.CurrentCulture, v) AndAlso
                       Not Double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then
                        v = Double.NaN
                    End If
                End If
                _values(_row - 1)(_column - 1) = v
                Changed()
            End Set
        End Property

        ''' <summary>While False, changes to the data are not drawn.</summary>
        Public Property Repaint As Boolean
            Get
                Return _repaint
            End Get
            Set(value As Boolean)
                _repaint = value
                If value Then Invalidate()
            End Set
        End Property

        ''' <summary>Marks the row given as index2 as selected and raises PointSelected for it with mouseFlags 0.</summary>
        Public Sub SelectPart(part As Short, index1 As Short, index2 As Short, index3 As Short, index4 As Short)
            _selectedRow = index2
            Changed()
            RaiseEvent PointSelected(Me, New _DMSChartEvents_PointSelectedEvent(index2, 0))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Sub EnsureCell()
            If _row > _values.Count Then RowCount = _row
            If _column > _columnCount Then
                For Each cells As List(Of Double) In _values
                    While cells.Count < _column
                        cells.Add(Double.NaN)
                    End While
                Next
                _columnCount = _column
            End If
        End Sub

        Private Sub Changed()
            If _repaint Then Invalidate()
        End Sub

        Private Function PlotArea() As Rectangle
            Dim top As Integer = 10
            If _title.Text.Trim() <> "" Then top += Font.Height + 6
            Return New Rectangle(55, top, Math.Max(1, Width - 55 - 15), Math.Max(1, Height - top - Font.Height - 14))
        End Function

        Private Function RowX(row As Integer, area As Rectangle) As Single
            If _values.Count <= 1 Then Return area.Left + area.Width / 2.0F
            Return CSng(area.Left + (row - 1) * area.Width / (_values.Count - 1))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = PlotArea()

            ' Title.
            If _title.Text.Trim() <> "" Then
                Using f As New Font(Font, FontStyle.Bold), sf As New StringFormat()
                    sf.Alignment = StringAlignment.Center
                    g.DrawString(_title.Text, f, Brushes.Black, New RectangleF(0, 5, Width, f.Height + 2), sf)
                End Using
            End If

            ' Y range: the Y axis value scale if it was set, otherwise the data's own range.
            Dim ymin As Double, ymax As Double
            Dim vs As ValueScale = _plot.Axis(VtChAxisId.VtChAxisIdY).ValueScale
            If vs.IsSet AndAlso vs.Maximum > vs.Minimum Then
                ymin = vs.Minimum
                ymax = vs.Maximum
            Else
                ymin = Double.MaxValue
                ymax = Double.MinValue
                For Each cells As List(Of Double) In _values
                    For Each v As Double In cells
                        If Not Double.IsNaN(v) Then
                            ymin = Math.Min(ymin, v)
                            ymax = Math.Max(ymax, v)
                        End If
                    Next
                Next
                If ymin > ymax Then ymin = 0 : ymax = 100
                If ymin = ymax Then ymin -= 1 : ymax += 1
            End If

            ' Axes, horizontal grid lines and Y labels.
            Using grid As New Pen(Color.Gainsboro), sf As New StringFormat()
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Center
                For i As Integer = 0 To 5
                    Dim yv As Double = ymin + (ymax - ymin) * i / 5
                    Dim y As Single = CSng(area.Bottom - area.Height * i / 5.0)
                    g.DrawLine(grid, area.Left, y, area.Right, y)
                    g.DrawString(yv.ToString("0.##"), Font, Brushes.Black, New RectangleF(0, y - Font.Height, area.Left - 4, Font.Height * 2), sf)
                Next
            End Using
            g.DrawLine(Pens.Black, area.Left, area.Top, area.Left, area.Bottom)
            g.DrawLine(Pens.Black, area.Left, area.Bottom, area.Right, area.Bottom)

            ' Category ticks and labels along X.
            Dim cat As CategoryScale = _plot.Axis(VtChAxisId.VtChAxisIdX).CategoryScale
            Dim perTick As Integer = Math.Max(1, CInt(cat.DivisionsPerTick))
            Dim perLabel As Integer = Math.Max(1, CInt(cat.DivisionsPerLabel))
            Dim lastLabelRight As Single = Single.MinValue
            For r As Integer = 1 To _values.Count
                Dim x As Single = RowX(r, area)
                If r Mod perTick = 0 OrElse r = 1 Then g.DrawLine(Pens.Black, x, area.Bottom, x, area.Bottom + 4)
                If cat.LabelTick AndAlso (r Mod perLabel = 0 OrElse r = 1) Then
                    Dim text As String = If(_labels(r - 1) <> "", _labels(r - 1), r.ToString(CultureInfo.InvariantCulture))
                    Dim w As Single = g.MeasureString(text, Font).Width
                    If x - w / 2 > lastLabelRight + 4 Then
                        g.DrawString(text, Font, Brushes.Black, x - w / 2, area.Bottom + 5)
                        lastLabelRight = x + w / 2
                    End If
                End If
            Next

            ' One line per column; blank cells break the line.
            Dim oldClip As Region = g.Clip
            g.SetClip(area)
            For c As Integer = 0 To _columnCount - 1
                Using pen As New Pen(SeriesColors(c Mod SeriesColors.Length), 1.5F)
                    Dim points As New List(Of PointF)
                    For r As Integer = 1 To _values.Count + 1
                        Dim v As Double = If(r <= _values.Count, _values(r - 1)(c), Double.NaN)
                        If Double.IsNaN(v) Then
                            If points.Count = 1 Then g.FillEllipse(pen.Brush, points(0).X - 2, points(0).Y - 2, 4, 4)
                            If points.Count > 1 Then g.DrawLines(pen, points.ToArray())
                            points.Clear()
                        Else
                            Dim y As Double = area.Bottom - (v - ymin) / (ymax - ymin) * area.Height
                            y = Math.Max(area.Top - 10000, Math.Min(area.Bottom + 10000, y))
                            points.Add(New PointF(RowX(r, area), CSng(y)))
                        End If
                    Next
                End Using
            Next

            ' Selected point.
            If _selectedRow >= 1 AndAlso _selectedRow <= _values.Count Then
                Using pen As New Pen(Color.Red) With {.DashStyle = DashStyle.Dash}
                    Dim x As Single = RowX(_selectedRow, area)
                    g.DrawLine(pen, x, area.Top, x, area.Bottom)
                End Using
            End If
            g.Clip = oldClip
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If CanFocus Then Focus()
            Dim flags As Short
            Select Case e.Button
                Case MouseButtons.Left : flags = 1
                Case MouseButtons.Right : flags = 2
                Case MouseButtons.Middle : flags = 4
                Case Else : flags = 1
            End Select
            Dim area As Rectangle = PlotArea()
            Dim hit As Rectangle = area
            hit.Inflate(4, 4)
            If _values.Count > 0 AndAlso hit.Contains(e.Location) Then
                Dim r As Integer = 1
                If _values.Count > 1 Then r = CInt(Math.Round((e.X - area.Left) * (_values.Count - 1) / area.Width)) + 1
                r = Math.Max(1, Math.Min(_values.Count, r))
                _selectedRow = r
                Invalidate()
                RaiseEvent PointSelected(Me, New _DMSChartEvents_PointSelectedEvent(CShort(Math.Min(r, Short.MaxValue)), flags))
            Else
                RaiseEvent ChartSelected(Me, New _DMSChartEvents_ChartSelectedEvent())
            End If
        End Sub

    End Class

End Namespace
