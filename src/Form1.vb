Public Class Form1

    Private Sub histogram_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles histogram_check.CheckedChanged
        If histogram_check.Checked Then
            Preview2.Show()
            SendPicture()
        Else
            Preview2.Hide()
        End If
    End Sub

    Private Sub open_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles open_button.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            OpenPicture(OpenFileDialog1.FileName)
        End If
    End Sub

    ' Shows the picture and, while the Histogram window is open, hands it on to the histogram.
    Friend Sub OpenPicture(ByVal fileName As String)
        picture.Image = Image.FromFile(fileName)
        If histogram_check.Checked Then SendPicture()
    End Sub

    ' The Histogram window's input stands joined to the main screen's picture.
    Private Sub SendPicture()
        If picture.Image IsNot Nothing Then
            Preview2.Histogram1.InputPin.Receive(picture.Image)
        End If
    End Sub
End Class
