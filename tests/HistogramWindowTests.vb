Imports Forms1.My
Imports Xunit

Public Class HistogramWindowTests

    <Fact>
    Public Sub TickingOpensTheWindowAndClosingItUnticks()
        Dim main = MyProject.Forms.Form1
        main.Show()
        main.histogram_check.Checked = True
        Assert.True(MyProject.Forms.Preview2.Visible)

        MyProject.Forms.Preview2.Close()
        Assert.False(main.histogram_check.Checked)
        main.Close()
    End Sub
End Class
