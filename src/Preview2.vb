''' <summary>
''' Form that connects Histogram1's output pins to Histogram's input pins when it loads, and
''' unchecks Form1's histogram_check when it closes.
''' </summary>
Public Class Preview2

    Private Sub Preview2_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Form1.histogram_check.Checked = False
    End Sub

    Private Sub Preview2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Histogram1.OutputPins.Connect(Histogram.InputPins)
    End Sub
End Class
