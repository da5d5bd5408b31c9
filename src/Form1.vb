Public Class Form1

    Private Sub histogram_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles histogram_check.CheckedChanged
        If histogram_check.Checked Then
            Preview2.Show()
        Else
            Preview2.Hide()
        End If
    End Sub
End Class
