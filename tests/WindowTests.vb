''' <summary>
''' Checks the main window's list, save-location, saving-option and exit controls. Most tests click
''' a button and then its matching menu item, comparing ListBox1's items or locationLabel's text
''' afterwards. Dialogs opened by a click are answered by handlers queued just before it with
''' WhenBoxOpens, PickFiles or Answer. The last tests call SydeVio's module members directly,
''' without a window or UI thread.
''' </summary>
Public Class WindowTests

    Private Function Listed(window As SydeVio.Form1) As String()
        ' Cast(Of String) needs every item to be a path string, as each test adds.
        Return window.ListBox1.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub LoadImagesReplacesTheListWithThePickedFiles()
        OnUiThread(Sub()
                       Dim folder = NewFolder()
                       Dim a = MakeImage(folder, "a.png", 4, 4), b = MakeImage(folder, "b.png", 4, 4)
                       Dim window = MainWindow()
                       window.ListBox1.Items.Add("kept.png")
                       ' Cancelling the file dialog must leave the item added earlier in place.
                       WhenBoxOpens(Sub(box) box.CancelButton.PerformClick())
                       window.Button5.PerformClick()
                       Assert.Equal({"kept.png"}, Listed(window))

                       ' Quoted names separated by a space are how a multi-select file dialog
                       ' takes several files through its name box.
                       PickFiles($"""{a}"" ""{b}""")
                       window.Button5.PerformClick()
                       Assert.Equal({a, b}, Listed(window))

                       PickFiles($"""{b}""")
                       window.LoadImagesToolStripMenuItem.PerformClick()
                       ' A second load replaces the list rather than appending, so a from the
                       ' previous pick is gone.
                       Assert.Equal({b}, Listed(window))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DeleteSelectedRemovesTheSelectedPathOrSaysNoneIsSelected()
        OnUiThread(Sub()
                       Dim window = MainWindow()
                       window.ListBox1.Items.AddRange({"a.png", "b.png", "c.png"})
                       ' Index 1 is b.png, so the middle item goes and the other two keep their
                       ' order.
                       window.ListBox1.SelectedIndex = 1
                       window.Button3.PerformClick()
                       Assert.Equal({"a.png", "c.png"}, Listed(window))

                       window.ListBox1.SelectedIndex = -1
                       ' With nothing selected the handler shows a box and leaves the list
                       ' untouched.
                       Dim messages = Answer("OK")
                       window.DeleteSelectedToolStripMenuItem.PerformClick()
                       Assert.Equal({"Please select an item to delete"}, messages)
                       Assert.Equal({"a.png", "c.png"}, Listed(window))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesTheList()
        OnUiThread(Sub()
                       Dim window = MainWindow()
                       For Each clear As Action In {Sub() window.Button8.PerformClick(), Sub() window.ClearAllToolStripMenuItem.PerformClick()}
                           window.ListBox1.Items.AddRange({"a.png", "b.png"})
                           clear()
                           Assert.Empty(Listed(window))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub SetSaveLocationShowsTheChosenFolderAndCancelKeepsIt()
        OnUiThread(Sub()
                       Dim first = NewFolder(), second = NewFolder()
                       Dim window = MainWindow()
                       ' SelectedPath is set before the dialog opens, so accepting it returns that
                       ' folder unchanged as the choice.
                       window.FolderBrowserDialog1.SelectedPath = first
                       WhenBoxOpens(Sub(box) box.AcceptButton.PerformClick())
                       window.Button7.PerformClick()
                       Assert.Equal(first, window.locationLabel.Text)

                       window.FolderBrowserDialog1.SelectedPath = second
                       WhenBoxOpens(Sub(box) box.AcceptButton.PerformClick())
                       window.SetSaveLocationToolStripMenuItem.PerformClick()
                       Assert.Equal(second, window.locationLabel.Text)

                       window.FolderBrowserDialog1.SelectedPath = first
                       WhenBoxOpens(Sub(box) box.CancelButton.PerformClick())
                       window.Button7.PerformClick()
                       ' Cancel leaves the label at the last accepted folder, not at the
                       ' SelectedPath just set.
                       Assert.Equal(second, window.locationLabel.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SavingOptionsShowTheSizeControlsOnlyForResize()
        OnUiThread(Sub()
                       Dim window = MainWindow()
                       Dim sizeControls As Control() = {window.wLabel, window.hLabel, window.wTextBox, window.hTextBox, window.UnitsComboBox}
                       window.RadioButton1.PerformClick()
                       Assert.All(sizeControls, Sub(c) Assert.True(c.Visible))
                       ' rsize is a module-level flag, so the controls' visibility and the flag
                       ' must change together.
                       Assert.True(SydeVio.rsize)
                       window.RadioButton2.PerformClick()
                       Assert.All(sizeControls, Sub(c) Assert.False(c.Visible))
                       Assert.False(SydeVio.rsize)
                   End Sub)
    End Sub

    <Fact>
    Public Sub UnitsSetsTheUnitPicked()
        OnUiThread(Sub()
                       Dim window = MainWindow()
                       ' Index 0 comes last, after index 2, so that setting it is a real change of
                       ' selection and raises the handler.
                       For Each pick In {(1, GraphicsUnit.Inch), (2, GraphicsUnit.Millimeter), (0, GraphicsUnit.Pixel)}
                           window.UnitsComboBox.SelectedIndex = pick.Item1
                           Assert.Equal(pick.Item2, SydeVio.myunit)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndQuitsOnYes()
        OnUiThread(Sub()
                       Dim window = MainWindow()
                       Dim messages = Answer("No")
                       window.Button1.PerformClick()
                       ' The message must match exactly, trailing space included.
                       Assert.Equal({"Are you sure you want to quit? "}, messages)
                       ' Answering No keeps the window open.
                       Assert.True(window.Visible)

                       messages = Answer("Yes")
                       window.ExitToolStripMenuItem.PerformClick()
                       Assert.Equal({"Are you sure you want to quit? "}, messages)
                       ' Answering Yes closes the window, which disposes it.
                       Assert.True(window.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WebsiteLinkRaisesNothingIntoTheProgram()
        ' The test passes as long as the click throws nothing into the test thread.
        OnUiThread(Sub() MainWindow().ToolStripStatusLabel7.PerformClick())
    End Sub

    <Fact>
    Public Sub CheckFileTypeTakesTheImageTypesInAnyCase()
        ' Extensions match regardless of case, while .tif falls outside the accepted set.
        For Each name In {"a.gif", "a.PNG", "a.jpg", "a.JPEG", "a.Bmp"}
            Assert.True(SydeVio.CheckFileType(name), name)
        Next
        Assert.False(SydeVio.CheckFileType("a.tif"))
    End Sub

    <Fact>
    Public Sub ReSizeImageReturnsABitmapOfTheAskedSize()
        Using source As New Bitmap(30, 20)
            ' 12x7 from a 30x20 source shows the asked size is used as given, not scaled to keep
            ' the 3:2 ratio.
            Assert.Equal(New Size(12, 7), CType(SydeVio.ReSizeImage(source, 12, 7), Bitmap).Size)
        End Using
    End Sub

End Class
