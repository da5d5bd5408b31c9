' Stand-in for the Mitov.VideoLab library: the Histogram component.
Imports System.ComponentModel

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
        End Sub
    End Class

End Namespace
