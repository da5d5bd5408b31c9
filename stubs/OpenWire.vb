' Stand-in for the OpenWire library: the pins through which the Histogram window's components are joined.
Imports System.Collections.ObjectModel

Namespace OpenWire

    ' The designer's record of a pin's connections; nothing reads it here.
    Public Class PinConnections
    End Class

End Namespace

Namespace OpenWire.Proxy

    ' Takes data and hands it to the component that owns the pin.
    Public Class SinkPin
        Public Property ConnectionData As OpenWire.PinConnections
        Friend Property Owner As Action(Of Object)

        Public Sub Receive(ByVal data As Object)
            If Owner IsNot Nothing Then Owner.Invoke(data)
        End Sub
    End Class

    ' An output pin: sends data to the sink pins that it is connected to.
    Public Class SourcePin
        Private ReadOnly sinks As New List(Of SinkPin)

        Public Sub Connect(ByVal sink As SinkPin)
            sinks.Add(sink)
        End Sub

        Public Sub Send(ByVal data As Object)
            For Each sink In sinks
                sink.Receive(data)
            Next
        End Sub
    End Class

    Public Class PinList
        Inherits Collection(Of Object)

        Public Property ConnectionData As OpenWire.PinConnections

        ' Connects each source pin of this list to the sink pin at the same place in the other list.
        Public Sub Connect(ByVal sinks As PinList)
            For i = 0 To Math.Min(Count, sinks.Count) - 1
                DirectCast(Me(i), SourcePin).Connect(DirectCast(sinks(i), SinkPin))
            Next
        End Sub
    End Class

End Namespace
