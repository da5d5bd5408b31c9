Imports System.Drawing
Imports System.IO
Imports Forms1.My
Imports Xunit

' The tests share the forms' default instances, so they run one after another in this one class.
Public Class HistogramWindowTests
    Implements IDisposable

    <Fact>
    Public Sub TickingOpensTheWindowAndClosingItUnticks()
        Dim main = MyProject.Forms.Form1
        main.Show()
        main.histogram_check.Checked = True
        Assert.True(MyProject.Forms.Preview2.Visible)

        MyProject.Forms.Preview2.Close()
        Assert.False(main.histogram_check.Checked)
    End Sub

    <Fact>
    Public Sub ThePlotCountsEachColourOfThePictureAndFollowsANewOne()
        Dim main = MyProject.Forms.Form1
        main.Show()
        main.OpenPicture(SavePicture(Color.Red, Color.Red, Color.FromArgb(0, 128, 255)))
        main.histogram_check.Checked = True
        Dim channels = MyProject.Forms.Preview2.Histogram.Channels
        AssertCounts(channels(0).Data, 255, 2, 0, 1)
        AssertCounts(channels(1).Data, 0, 2, 128, 1)
        AssertCounts(channels(2).Data, 0, 2, 255, 1)

        main.OpenPicture(SavePicture(Color.FromArgb(10, 20, 30)))
        AssertCounts(channels(0).Data, 10, 1)
        AssertCounts(channels(1).Data, 20, 1)
        AssertCounts(channels(2).Data, 30, 1)
    End Sub

    <Fact>
    Public Sub TickingWithNoPictureLeavesThePlotEmpty()
        Dim main = MyProject.Forms.Form1
        main.Show()
        main.histogram_check.Checked = True
        Assert.All(MyProject.Forms.Preview2.Histogram.Channels, Sub(channel) Assert.Null(channel.Data))
    End Sub

    ' Closes what a test left open, so that the next one starts with new windows.
    Public Sub Dispose() Implements IDisposable.Dispose
        MyProject.Forms.Preview2.Close()
        MyProject.Forms.Form1.Close()
    End Sub

    ' Saves a picture one pixel high with the given colours and gives its path.
    Private Shared Function SavePicture(ByVal ParamArray colours As Color()) As String
        Dim file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".png")
        Using picture As New Bitmap(colours.Length, 1)
            For x = 0 To colours.Length - 1
                picture.SetPixel(x, 0, colours(x))
            Next
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    ' Asserts 256 counts that are zero but at the levels given, each followed by its count.
    Private Shared Sub AssertCounts(ByVal counts As Double(), ByVal ParamArray levelsAndCounts As Integer())
        Dim expected(255) As Double
        For i = 0 To levelsAndCounts.Length - 1 Step 2
            expected(levelsAndCounts(i)) = levelsAndCounts(i + 1)
        Next
        Assert.Equal(expected, counts)
    End Sub
End Class
