' Stand-in for the chart object model of the third-party ActiveX chart control (namespace
' MSChart20Lib). This is NOT the original library: it holds only what PROBE_GATEWAY uses (axis ids,
' value and category scales, plot, axis and title objects), written from those callers, because the
' original cannot be had. The chart control itself is AxMSChart20Lib.AxMSChart.
Imports System.Collections.Generic

Namespace MSChart20Lib

    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
    End Enum

    ''' <summary>Range of a value (Y) axis. Until Maximum or Minimum is set the chart scales to its data.</summary>
    Public Class ValueScale
        Private _maximum As Double = 100
        Private _minimum As Double = 0
        Friend IsSet As Boolean
        Friend Changed As Action

        Public Property Maximum As Double
            Get
                Return _maximum
            End Get
            Set(value As Double)
                _maximum = value
                IsSet = True
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property

        Public Property Minimum As Double
            Get
                Return _minimum
            End Get
            Set(value As Double)
                _minimum = value
                IsSet = True
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
    End Class

    ''' <summary>Tick and label spacing of a category (X) axis, in rows.</summary>
    Public Class CategoryScale
        Private _perLabel As Short = 1
        Private _perTick As Short = 1
        Private _labelTick As Boolean
        Friend Changed As Action

        Public Property DivisionsPerLabel As Short
            Get
                Return _perLabel
            End Get
            Set(value As Short)
                _perLabel = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property

        Public Property DivisionsPerTick As Short
            Get
                Return _perTick
            End Get
            Set(value As Short)
                _perTick = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property

        ''' <summary>When True, labels are drawn at the tick marks.</summary>
        Public Property LabelTick As Boolean
            Get
                Return _labelTick
            End Get
            Set(value As Boolean)
                _labelTick = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
    End Class

    Public Class Axis
        Public ReadOnly Property ValueScale As New ValueScale
        Public ReadOnly Property CategoryScale As New CategoryScale

        Friend Sub New(changed As Action)
            ValueScale.Changed = changed
            CategoryScale.Changed = changed
        End Sub
    End Class

    Public Class Plot
        Private ReadOnly _axes As New Dictionary(Of VtChAxisId, MSChart20Lib.Axis)
        Private ReadOnly _changed As Action

        Friend Sub New(changed As Action)
            _changed = changed
        End Sub

        ''' <summary>The axis with this id (the index is accepted and ignored: one axis per id).</summary>
        Public Function Axis(axisId As VtChAxisId, Optional index As Short = 1) As MSChart20Lib.Axis
            Dim a As MSChart20Lib.Axis = Nothing
            If Not _axes.TryGetValue(axisId, a) Then
                a = New MSChart20Lib.Axis(_changed)
                _axes(axisId) = a
            End If
            Return a
        End Function
    End Class

    Public Class Title
        Private _text As String = ""
        Friend Changed As Action

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
    End Class

End Namespace
