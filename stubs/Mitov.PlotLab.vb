' Stand-in for the Mitov.PlotLab library: the Scope plot and the settings types that its properties take.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Mitov.PlotLab

    Public Enum ScopeChannelMode
        Plot
    End Enum

    Public Enum ViewAlign
        Left
        Right
        Bottom
    End Enum

    Public Class DisplayViewBackground
        Public Property Color As Color
    End Class

    Public Class DisplayViewSize
        Public Property Size As UInteger
    End Class

    Public Class DisplayItemHighlighting
        Public Property Color As Color
    End Class

    Public Class ChannelItemHighlighting
        Inherits DisplayItemHighlighting
    End Class

    Public Class ChannelMouseHitPoint
        Inherits DisplayItemHighlighting

        Public Property PointLabel As Mitov.SignalLab.OptionalLabel
    End Class

    Public Class DisplayHighlighting
        Public Property ChannelLinks As ChannelItemHighlighting
        Public Property Channels As ChannelItemHighlighting
        Public Property CursorLinks As DisplayItemHighlighting
        Public Property Cursors As DisplayItemHighlighting
        Public Property Ellipses As DisplayItemHighlighting
        Public Property Markers As DisplayItemHighlighting
        Public Property MouseHitPoint As ChannelMouseHitPoint
        Public Property Zones As DisplayItemHighlighting
    End Class

    Public Class DisplayLabel
        Public Property Font As Vcl.VclFont
        Public Property Text As String
    End Class

    Public Class DisplayTitleLabel
        Inherits DisplayLabel
    End Class

    Public Class DisplayTitle
        Inherits DisplayLabel

        Public Property Background As DisplayViewBackground
        Public Property ViewSize As DisplayViewSize
    End Class

    Public Class DisplayTrails
        Public Property Color As Color
        Public Property Font As Vcl.VclFont
    End Class

    Public Class DisplayZoom
        Public Property SelectionColor As Color
    End Class

    Public Class DisplayGridLineSettings
        Public Property Pen As Vcl.VclPen
    End Class

    Public Class DisplayGridDirectionalLinesSettings
        Public Property Lines As DisplayGridLineSettings
        Public Property ZeroLine As DisplayGridLineSettings
    End Class

    Public Class ScopeDataView
        Public Property Background As DisplayViewBackground
        Public Property Border As DisplayGridLineSettings
        Public Property InternalData As Vcl.VclBinaryData
    End Class

    Public Class ViewButtonSettings
        Public Property MouseDownBorderColor As Color
        Public Property MouseDownColor As Color
        Public Property MouseOverBorderColor As Color
        Public Property MouseOverColor As Color
    End Class

    Public Class LegendViewButtonSettings
        Inherits ViewButtonSettings

        Public Property BorderColor As Color
        Public Property ButtonColor As Color
        Public Property DisabledColor As Color
        Public Property GlyphColor As Color
    End Class

    Public Class LegendGroup
        Public Property Caption As DisplayLabel
    End Class

    Public Class ScopeLegendView
        Public Property Align As ViewAlign
        Public Property Background As DisplayViewBackground
        Public Property Buttons As LegendViewButtonSettings
        Public Property ChannelLinks As LegendGroup
        Public Property Channels As LegendGroup
        Public Property CursorLinks As LegendGroup
        Public Property Cursors As LegendGroup
        Public Property Ellipses As LegendGroup
        Public Property Font As Vcl.VclFont
        Public Property InternalData As Vcl.VclBinaryData
        Public Property MarkerGroups As LegendGroup
        Public Property ViewSize As DisplayViewSize
        Public Property Zones As LegendGroup
    End Class

    Public Class DisplayToolBarButton
        Public Property Visible As Boolean = True
    End Class

    Public Class AxisToolBarButtons
        Public Property ZoomIn As DisplayToolBarButton
        Public Property ZoomOff As DisplayToolBarButton
        Public Property ZoomOneDir As DisplayToolBarButton
        Public Property ZoomOut As DisplayToolBarButton
    End Class

    Public Class DisplayToolBarButtons
        Public Property Copy As DisplayToolBarButton
        Public Property Hold As DisplayToolBarButton
        Public Property Print As DisplayToolBarButton
        Public Property Save As DisplayToolBarButton
        Public Property Setup As DisplayToolBarButton
        Public Property XYZoomOn As DisplayToolBarButton
        Public Property ZoomIn As DisplayToolBarButton
        Public Property ZoomMode As DisplayToolBarButton
        Public Property ZoomNext As DisplayToolBarButton
        Public Property ZoomOff As DisplayToolBarButton
        Public Property ZoomOut As DisplayToolBarButton
        Public Property ZoomPrevious As DisplayToolBarButton
    End Class

    Public Class ToolBarPosition
    End Class

    ' The colours that the plot's and the axes' tool bars share.
    Public MustInherit Class ToolBarColors
        Public Property BorderColor As Color
        Public Property ButtonColor As Color
        Public Property DisabledColor As Color
        Public Property GlyphColor As Color
        Public Property MouseDownBorderColor As Color
        Public Property MouseDownButtonColor As Color
        Public Property MouseOverBorderColor As Color
        Public Property MouseOverButtonColor As Color
    End Class

    Public Class AxisToolBar
        Inherits ToolBarColors

        Public Property Buttons As AxisToolBarButtons
    End Class

    Public Class DisplayToolBar
        Inherits ToolBarColors

        Public Property Buttons As DisplayToolBarButtons
        Public Property Position As ToolBarPosition
    End Class

    Public Class DisplayOptionalValue
        Public Property Enabled As Boolean
        Public Property Value As Double
    End Class

    Public Class DisplayValueRange
        Public Property High As DisplayOptionalValue
        Public Property Low As DisplayOptionalValue
    End Class

    Public Class DisplayAxisZoom
        Public Property Range As DisplayValueRange
    End Class

    Public Class DisplayAxisCursorSettings
    End Class

    Public Class AxisFormat
        Public Property Precision As Integer
    End Class

    Public Class TicksStart
        Public Property StartFrom As Double
    End Class

    Public Class MajorTicks
        Public Property StartFrom As TicksStart
        Public Property [Step] As Double
    End Class

    Public Class MinorTicks
        Public Property Count As Integer
    End Class

    Public Class BasicAxisValue
        Public Property InternalData As Vcl.VclBinaryData
        Public Property Value As Double
    End Class

    Public Class BasicScopeAxisValue
        Inherits BasicAxisValue

        Public Property DataValue As Double
        Public Property Range As DisplayValueRange
    End Class

    Public Class ScopeAxisValue
        Inherits BasicScopeAxisValue

        Public Property Tick As BasicAxisValue
    End Class

    Public Class MaxScopeAxisValue
        Inherits ScopeAxisValue
    End Class

    Public Class ScopeMaxSample
        Public Property Value As UInteger
    End Class

    Public Class ScopeXAxisUnitScale
        Public Property Exponent As Integer
    End Class

    Public Class ScopeAutoScalingSpace
        Public Property Space As UInteger
        Public Property Threshold As UInteger
    End Class

    Public Class ScopeAutoScaling
        Public Property MaxHistory As UInteger
        Public Property SpaceAbove As ScopeAutoScalingSpace
        Public Property SpaceBelow As ScopeAutoScalingSpace
    End Class

    ' What the X and Y axes share.
    Public MustInherit Class ScopeAxis
        Public Property Align As ViewAlign
        Public Property AxisLabel As DisplayTitleLabel
        Public Property Background As DisplayViewBackground
        Public Property Button As ViewButtonSettings
        Public Property Color As Color
        Public Property CursorSettings As DisplayAxisCursorSettings
        Public Property DataView As DisplayGridDirectionalLinesSettings
        Public Property Font As Vcl.VclFont
        Public Property Format As AxisFormat
        Public Property InternalData As Vcl.VclBinaryData
        Public Property MajorTicks As MajorTicks
        Public Property Max As BasicScopeAxisValue
        Public Property Min As BasicScopeAxisValue
        Public Property MinorTicks As MinorTicks
        Public Property ToolBar As AxisToolBar
        Public Property TrackColor As Color
        Public Property ViewSize As DisplayViewSize
        Public Property Zooming As DisplayAxisZoom
    End Class

    Public Class ScopeXAxis
        Inherits ScopeAxis

        Public Property MaxSample As ScopeMaxSample
        Public Property UnitScale As ScopeXAxisUnitScale
    End Class

    Public Class ScopeYAxis
        Inherits ScopeAxis

        Public Property AutoScaling As ScopeAutoScaling
    End Class

    Public Class ScopePoints
        Public Property Brush As Mitov.SignalLab.DisplayBrush
        Public Property InternalData As Vcl.VclBinaryData
        Public Property Pen As Vcl.VclPen
        Public Property Size As UInteger
    End Class

    Public Class ScopeChannel
        Public Property ChannelMode As ScopeChannelMode
        Public Property Color As Color
        Public Property InternalData As Vcl.VclBinaryData
        Public Property Name As String
        Public Property Points As ScopePoints
        Public Property Tag As Integer
        Public Property XAxisIndex As Integer
        Public Property YAxisIndex As Integer
        ' The values that arrived on the channel's input pin.
        Public Property Data As Double()
    End Class

    Public Class Scope
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property Channels As New List(Of ScopeChannel)
        Public Property DataView As ScopeDataView
        Public Property Highlighting As DisplayHighlighting
        Public Property InputPins As OpenWire.Proxy.PinList
        Public Property InternalData As Vcl.VclBinaryData
        Public Property Legend As ScopeLegendView
        Public Property RefreshInterval As UInteger
        Public Property SizeLimit As UInteger
        Public Property Title As DisplayTitle
        Public Property ToolBar As DisplayToolBar
        Public Property Trails As DisplayTrails
        Public Property XAxis As ScopeXAxis
        Public Property XInputPins As OpenWire.Proxy.PinList
        Public Property YAxis As ScopeYAxis
        Public Property Zooming As DisplayZoom

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' One input pin a channel, in the order of Channels: what arrives becomes the channel's data.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InputPins.Clear()
            For Each channel In Channels
                Dim target = channel
                InputPins.Add(New OpenWire.Proxy.SinkPin() With {.Owner = Sub(data)
                                                                              target.Data = DirectCast(data, Double())
                                                                              Invalidate()
                                                                          End Sub})
            Next
        End Sub

        ' Paints the title, the axes' labels and each channel's data as a line in its colour,
        ' X across the samples and Y from 0 to the largest value of all channels.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' This stub paints only the title, the axis labels and one line a channel, and its Y
            ' scale always runs from 0 to the largest value drawn, whatever the axes' Min, Max and
            ' AutoScaling settings hold. The PlotLab Scope also draws its grid, ticks, legend and
            ' tool bar, and scales its axes by those settings.
            MyBase.OnPaint(e)
            Dim top = Title.Font.Size + 8
            Dim bottom = XAxis.AxisLabel.Font.Size + 8
            Dim left = YAxis.AxisLabel.Font.Size + 8
            Dim area = New Rectangle(left, top, Width - left - 8, Height - top - bottom)
            Using format As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                DrawLabel(e.Graphics, Title, New Rectangle(0, 0, Width, top), format)
                DrawLabel(e.Graphics, XAxis.AxisLabel, New Rectangle(left, area.Bottom, area.Width, bottom), format)
                e.Graphics.TranslateTransform(left / 2.0F, top + area.Height / 2.0F)
                e.Graphics.RotateTransform(-90)
                DrawLabel(e.Graphics, YAxis.AxisLabel, New Rectangle(-area.Height \ 2, -left \ 2, area.Height, left), format)
                e.Graphics.ResetTransform()
            End Using
            Dim drawn = Channels.Where(Function(channel) channel.Data IsNot Nothing AndAlso channel.Data.Length > 1).ToList()
            Dim largest = drawn.Select(Function(channel) channel.Data.Max()).DefaultIfEmpty(0).Max()
            If largest <= 0 Then largest = 1
            For Each channel In drawn
                Dim last = channel.Data.Length - 1
                Dim points = channel.Data.Select(Function(value, i) New PointF(area.Left + CSng(i * area.Width / last), area.Bottom - CSng(value * area.Height / largest))).ToArray()
                Using pen As New Pen(channel.Color)
                    e.Graphics.DrawLines(pen, points)
                End Using
            Next
        End Sub

        Private Shared Sub DrawLabel(ByVal graphics As Graphics, ByVal label As DisplayLabel, ByVal bounds As Rectangle, ByVal format As StringFormat)
            Using font = label.Font.ToFont(), brush As New SolidBrush(label.Font.Color)
                graphics.DrawString(label.Text, font, brush, bounds, format)
            End Using
        End Sub
    End Class

End Namespace
