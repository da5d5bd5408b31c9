' Stand-in for the Vcl library: the pen, font and binary data types that the Histogram window's designer code sets.
Imports System.Drawing

Namespace Vcl

    Public Enum BrushStyle
        Solid
    End Enum

    Public Enum PenMode
        Copy
    End Enum

    Public Enum PenStyle
        Solid
    End Enum

    Public Enum FontCharset
        DEFAULT_CHARSET
    End Enum

    Public Enum FontPitch
        DEFAULT_PITCH
    End Enum

    ' The designer's serialized data of a component part; nothing reads it here.
    Public Class VclBinaryData
    End Class

    ' A set of font styles, one bit a style: 1 bold, 2 italic, 4 underline, 8 strike-out.
    Public Class FontStyles
        Public ReadOnly Value As Integer

        Public Sub New(ByVal value As Integer)
            Me.Value = value
        End Sub
    End Class

    Public Class VclPen
        Public Property Color As Color
        Public Property Mode As PenMode
        Public Property Style As PenStyle
        Public Property Width As Short

        Public Sub New(ByVal color As Color, ByVal mode As PenMode, ByVal style As PenStyle, ByVal width As Short)
            Me.Color = color
            Me.Mode = mode
            Me.Style = style
            Me.Width = width
        End Sub
    End Class

    Public Class VclFont
        Public Property Color As Color
        Public Property Name As String
        Public Property Charset As FontCharset
        Public Property Pitch As FontPitch
        Public Property Smooth As Boolean
        Public Property Size As Integer
        Public Property Styles As FontStyles

        Public Sub New(ByVal color As Color, ByVal name As String, ByVal charset As FontCharset, ByVal pitch As FontPitch, ByVal smooth As Boolean, ByVal size As Integer, ByVal styles As FontStyles)
            Me.Color = color
            Me.Name = name
            Me.Charset = charset
            Me.Pitch = pitch
            Me.Smooth = smooth
            Me.Size = size
            Me.Styles = styles
        End Sub

        ' The font to draw with; Size is taken in pixels.
        Friend Function ToFont() As Font
            Return New Font(Name, Size, CType(Styles.Value, FontStyle), GraphicsUnit.Pixel)
        End Function
    End Class

End Namespace
