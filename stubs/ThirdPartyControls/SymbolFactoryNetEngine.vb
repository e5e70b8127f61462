' Stand-in for the band and option types of the third-party "Symbol Factory .NET" engine
' (namespace SymbolFactoryNetEngine). This is NOT the original library: it holds only the types and
' members PROBE_GATEWAY's designer files use, written from those callers, because the original
' cannot be had.
Imports System.Drawing

Namespace SymbolFactoryNetEngine

    ''' <summary>How a band of a StandardControl is drawn (not kept).</summary>
    Public Enum BandStyleOptions
        Solid = 0
        anSolidBand
        anRaisedBand
        anLoweredBand
        anThickRaisedGradientBand
        anThickLoweredGradientBand
        RecessedSoft
        RecessedHard
        OutLineThin
        OutLineDotted
        DotDot
        DashDot
        DashDotDot
        DashDash
    End Enum

    ''' <summary>How a band of a CutawayControl is drawn (not kept). The designers use 0, 1 and 2
    ''' where other versions of the same forms name NA, InBetween and FullScale.</summary>
    Public Enum CutawayBandStyleOptions
        NA = 0
        InBetween = 1
        FullScale = 2
        Solid
        anSolidBand
        anThickRaisedBand
        anThickLoweredBand
        Recessed
        OutLine
        CutawayBandStyleOptions_Solid
        CutawayBandStyleOptions_DotDot
        CutawayBandStyleOptions_DashDash
    End Enum

    ''' <summary>Background of a StandardControl.</summary>
    Public Enum BackStyleOptions
        Transparent = 0
        anUltraFlat
    End Enum

    ''' <summary>A level band (value, colour, name) of a StandardControl; its values are not kept.</summary>
    Public Class Band
        Public Sub New(value As Double, intValue As Integer, flag As Boolean, style As BandStyleOptions, color As Color, name As String)
        End Sub
    End Class

    ''' <summary>A level band (value, colour, name) of a CutawayControl; its values are not kept.</summary>
    Public Class CutawayBands
        Public Sub New(value As Double, intValue As Integer, flag As Boolean, style As CutawayBandStyleOptions, color As Color, name As String)
        End Sub
    End Class

End Namespace
