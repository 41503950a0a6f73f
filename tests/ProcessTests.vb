''' <summary>
''' Checks the image-processing path end to end through the main window. Each test fills ListBox1
''' with paths to generated images and points locationLabel at a fresh temporary folder. It then
''' clicks Button6 or the Process Images menu item and inspects the files written and the texts of
''' the boxes shown. Every modal box must be answered by a call to Answer queued before the click,
''' or OnUiThread fails the test after a minute. AssertSaved reopens each output to compare its
''' encoder format and pixel size, and SavePhoto is also called directly.
''' </summary>
Public Class ProcessTests

    ''' <summary>Asserts that file holds an image of the given format and size.</summary>
    Private Sub AssertSaved(file As String, format As ImageFormat, width As Integer, height As Integer)
        ' Image.FromFile keeps the file locked until disposed, so the Using block releases it as
        ' soon as the checks end; RawFormat.Guid identifies the encoder, so a .jpg file written as
        ' PNG would fail here.
        Using saved = Image.FromFile(file)
            Assert.Equal(format.Guid, saved.RawFormat.Guid)
            Assert.Equal(New Size(width, height), saved.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessBatchSavesEachImageIntoTheFolderInItsNamesFormatAtItsOwnSize()
        OnUiThread(Sub()
                       Dim source = NewFolder(), saved = NewFolder()
                       Dim window = MainWindow()
                       ' Two extensions and two different sizes show that, with no resize chosen,
                       ' each file keeps its own format and dimensions.
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 30, 20))
                       window.ListBox1.Items.Add(MakeImage(source, "b.jpg", 16, 40))
                       window.locationLabel.Text = saved
                       Dim messages = Answer("OK")
                       window.Button6.PerformClick()
                       ' The list holds a single Done! for the whole batch, not one message per
                       ' image.
                       Assert.Equal({"Done!"}, messages)
                       AssertSaved(Path.Combine(saved, "a.png"), ImageFormat.Png, 30, 20)
                       AssertSaved(Path.Combine(saved, "b.jpg"), ImageFormat.Jpeg, 16, 40)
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
                       AssertSaved(Path.Combine(saved, "a.png"), ImageFormat.Png, 30, 20)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ResizeImageSavesAtTheTypedWidthAndHeight()
        OnUiThread(Sub()
                       Dim source = NewFolder(), saved = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 30, 30))
                       window.locationLabel.Text = saved
                       ' RadioButton1 selects resizing, and the typed width and height apply as
                       ' given, so a 30x30 image becomes 20x10 without keeping its aspect ratio.
                       window.RadioButton1.PerformClick()
                       window.wTextBox.Text = "20"
                       window.hTextBox.Text = "10"
                       Answer("OK")
                       window.Button6.PerformClick()
                       AssertSaved(Path.Combine(saved, "a.png"), ImageFormat.Png, 20, 10)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheChosenJpgQualityReachesTheEncoder()
        OnUiThread(Sub()
                       Dim source = NewFolder(), low = NewFolder(), high = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.jpg", 64, 64))
                       ' The same noise image, made from Random(1), is saved twice into separate
                       ' folders at qualities 20 and 90, so only the quality differs between the
                       ' two outputs.
                       For Each run In {(low, "20"), (high, "90")}
                           window.locationLabel.Text = run.Item1
                           window.jpgQualityComboBox.SelectedItem = run.Item2
                           Answer("OK")
                           window.Button6.PerformClick()
                       Next
                       ' Noise carries detail that JPEG can only keep by spending bytes, so the
                       ' quality-20 file must be strictly smaller.
                       Assert.True(New FileInfo(Path.Combine(low, "a.jpg")).Length < New FileInfo(Path.Combine(high, "a.jpg")).Length)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ProcessingStopsWithoutASaveLocationAndAtAnUnreadableFileWithItsError()
        OnUiThread(Sub()
                       Dim source = NewFolder()
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add(MakeImage(source, "a.png", 8, 8))
                       Dim messages = Answer("OK")
                       ' No save location has been chosen yet, so the click must stop at the
                       ' prompt instead of writing anything.
                       window.Button6.PerformClick()
                       Assert.Equal({"Please select save location"}, messages)
                       ' A bare file name would land in the working directory, so nothing may
                       ' appear there.
                       Assert.False(File.Exists("a.png"))

                       File.WriteAllText(Path.Combine(source, "x.png"), "not an image")
                       window.ListBox1.Items.Add(Path.Combine(source, "x.png"))
                       window.ListBox1.Items.Add(MakeImage(source, "c.png", 8, 8))
                       ' The unreadable x.png sits between a.png and c.png, and both the button
                       ' and the menu item are tried, each with its own new output folder.
                       For Each process As Action In {Sub() window.Button6.PerformClick(), Sub() window.ProcessImagesToolStripMenuItem.PerformClick()}
                           Dim saved = NewFolder()
                           window.locationLabel.Text = saved
                           messages = Answer("OK")
                           process()
                           ' Exactly one box appears and it carries the error instead of Done!, so
                           ' the failure ends the run rather than being reported per file.
                           Assert.NotEqual("Done!", Assert.Single(messages))
                           ' Only a.png, listed before the bad file, is saved; c.png after it is
                           ' not, so processing stops at the first failure.
                           Assert.Equal({"a.png"}, Directory.GetFiles(saved).Select(AddressOf Path.GetFileName))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub SavePhotoReportsASuccessfulSave()
        OnUiThread(Sub()
                       Using picture As New Bitmap(4, 4)
                           ' A writable path with width and height matching the 4x4 bitmap must
                           ' make SavePhoto return True.
                           Assert.True(SydeVio.SavePhoto(Path.Combine(NewFolder(), "a.jpg"), 4, 4, picture))
                       End Using
                   End Sub)
    End Sub

End Class
