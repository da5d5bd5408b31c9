' Stand-in for the OpenWire library: the pins through which the Histogram window's components are joined.
Imports System.Collections.ObjectModel

Namespace OpenWire

    ' The designer's record of a pin's connections; nothing reads it here.
    Public Class PinConnections
    End Class

End Namespace

Namespace OpenWire.Proxy

    Public Class SinkPin
        Public Property ConnectionData As OpenWire.PinConnections
    End Class

    Public Class PinList
        Inherits Collection(Of Object)

        Public Property ConnectionData As OpenWire.PinConnections
    End Class

End Namespace
