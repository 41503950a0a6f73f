Public Class ProcessTests

    ''' <summary>Asserts that file holds a JPEG of the given size.</summary>
    Private Sub AssertJpeg(file As String, width As Integer, height As Integer)
        Using saved = Image.FromFile(file)
            Assert.Equal(ImageFormat.Jpeg.Guid, saved.RawFormat.Guid)
            Assert.Equal(New Size(width, height), saved.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessBatchSavesEachImageIntoTheFolderJpegEncodedAtItsOwnSize()
        OnUiThread(Sub()
                       Dim source = NewFolder(), saved = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 30, 20))
                       window.ListBox1.Items.Add(MakeImage(source, "b.jpg", 16, 40))
                       window.locationLabel.Text = saved
                       Dim messages = Answer("OK")
                       window.Button6.PerformClick()
                       Assert.Equal({"Done!"}, messages)
                       AssertJpeg(Path.Combine(saved, "a.png"), 30, 20)
                       AssertJpeg(Path.Combine(saved, "b.jpg"), 16, 40)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FileProcessImagesSavesTheListedImage()
        OnUiThread(Sub()
                       Dim source = NewFolder(), saved = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 30, 20))
                       window.locationLabel.Text = saved
                       Dim messages = Answer("OK")
                       window.ProcessImagesToolStripMenuItem.PerformClick()
                       Assert.Equal({"Done!"}, messages)
                       AssertJpeg(Path.Combine(saved, "a.png"), 30, 20)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ResizeImageSavesAtTheTypedWidthAndHeight()
        OnUiThread(Sub()
                       Dim source = NewFolder(), saved = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 30, 30))
                       window.locationLabel.Text = saved
                       window.RadioButton1.PerformClick()
                       window.wTextBox.Text = "20"
                       window.hTextBox.Text = "10"
                       Answer("OK")
                       window.Button6.PerformClick()
                       AssertJpeg(Path.Combine(saved, "a.png"), 20, 10)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheChosenJpgQualityReachesTheEncoder()
        OnUiThread(Sub()
                       Dim source = NewFolder(), low = NewFolder(), high = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 64, 64))
                       For Each run In {(low, "20"), (high, "90")}
                           window.locationLabel.Text = run.Item1
                           window.jpgQualityComboBox.SelectedItem = run.Item2
                           Answer("OK")
                           window.Button6.PerformClick()
                       Next
                       Assert.True(New FileInfo(Path.Combine(low, "a.png")).Length < New FileInfo(Path.Combine(high, "a.png")).Length)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ProcessingStopsWithoutASaveLocationAndAtAnUnreadableFile()
        OnUiThread(Sub()
                       Dim source = NewFolder(), saved = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 8, 8))
                       Dim messages = Answer("OK")
                       window.Button6.PerformClick()
                       Assert.Equal({"Please select save location"}, messages)
                       Assert.False(File.Exists("a.png"))

                       File.WriteAllText(Path.Combine(source, "x.png"), "not an image")
                       window.ListBox1.Items.Add(Path.Combine(source, "x.png"))
                       window.ListBox1.Items.Add(MakeImage(source, "c.png", 8, 8))
                       window.locationLabel.Text = saved
                       messages = Answer("OK")
                       window.Button6.PerformClick()
                       Assert.Empty(messages)
                       Assert.Equal({"a.png"}, Directory.GetFiles(saved).Select(AddressOf Path.GetFileName))
                   End Sub)
    End Sub

End Class
