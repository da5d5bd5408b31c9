' Stand-in for the Mitov.SignalLab library: the display settings that the Histogram window's plot takes from it.
Imports System.Drawing

Namespace Mitov.SignalLab

    Public Class DisplayBrush
        Public Property Color As Color
        Public Property Style As Vcl.BrushStyle
    End Class

    Public Class OptionalLabel
        Public Property Font As Vcl.VclFont
        Public Property Text As String
    End Class

End Namespace
