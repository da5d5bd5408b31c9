' Stand-in for the Mitov.VideoLab library: the Histogram component.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace Mitov.VideoLab

    Public Class Histogram
        Inherits Component
        Implements ISupportInitialize

        Public Property InputPin As OpenWire.Proxy.SinkPin
        Public Property OutputPins As OpenWire.Proxy.PinList
        Public Property LowerLevel As UShort
        Public Property UpperLevel As UShort = 255

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InputPin.Owner = AddressOf Process
            OutputPins.Clear()
            For channel = 1 To 3
                OutputPins.Add(New OpenWire.Proxy.SourcePin())
            Next
        End Sub

        ' Counts, for each colour channel (red, green, blue), how many pixels of the frame have each value
        ' from LowerLevel to UpperLevel, and sends the three arrays of counts out of the output pins in that order.
        Private Sub Process(ByVal frame As Object)
            Dim size = CInt(UpperLevel) - LowerLevel + 1
            Dim counts = {New Double(size - 1) {}, New Double(size - 1) {}, New Double(size - 1) {}}
            Dim bitmap = DirectCast(frame, Bitmap)
            Dim area = bitmap.LockBits(New Rectangle(Point.Empty, bitmap.Size), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
            Dim pixels(area.Stride * area.Height - 1) As Byte
            Marshal.Copy(area.Scan0, pixels, 0, pixels.Length)
            bitmap.UnlockBits(area)
            For y = 0 To area.Height - 1
                For x = 0 To area.Width - 1
                    ' A pixel's bytes stand as blue, green, red, alpha.
                    Dim at = y * area.Stride + x * 4
                    For channel = 0 To 2
                        Dim level = CInt(pixels(at + 2 - channel)) - LowerLevel
                        If level >= 0 AndAlso level < size Then counts(channel)(level) += 1
                    Next
                Next
            Next
            For channel = 0 To 2
                DirectCast(OutputPins(channel), OpenWire.Proxy.SourcePin).Send(counts(channel))
            Next
        End Sub
    End Class

End Namespace
