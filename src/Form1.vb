' Batch-processes a user-built list of image files. ListBox1 holds the source paths,
' locationLabel.Text holds the target folder, and the class-level flags rsize and myunit hold the
' resize choice. Each action exists twice with matching code, once on a button and once on a menu
' item: load, delete, clear, choose folder, process and exit. Processing walks the list in order,
' loads each image and passes it to SavePhoto. It gives SavePhoto a path in the chosen folder and
' either the image's own size or the size typed into wTextBox and hTextBox, depending on rsize as
' set by the radio buttons.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Windows
Imports System.Drawing.Printing
Imports System.Drawing.Text
Public Class Form1

    ''' <summary>
    ''' Removes only the selected entry. With nothing selected, SelectedIndex is -1, so a message is
    ''' shown instead of calling RemoveAt. On Error Resume Next makes any other failure skip
    ''' silently to the next statement.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If Me.ListBox1.SelectedIndex = -1 Then
            MsgBox("Please select an item to delete", MsgBoxStyle.Critical)
        Else
            Me.ListBox1.Items.RemoveAt(Me.ListBox1.SelectedIndex)
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next
        ' Each label|pattern pair is one filter choice, and the first pair (JPG) is the one shown
        ' when the dialog opens.
        Me.OpenFileDialog1.Filter = "JPG Files (*.jpg)|*.jpg|GIF files (*.gif)|*.gif|BMP files (*.bmp)|*.bmp|PNG files (*.png)|*.png|All files (*.*)|*.*"
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath
        If (Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            ' Clearing before adding makes a new pick replace the previous list rather than extend
            ' it. Cancelling the dialog leaves the list untouched.
            Me.ListBox1.Items.Clear()
            Dim i As Integer
            For i = 0 To (OpenFileDialog1.FileNames.Count - 1)
                Me.ListBox1.Items.Add(Me.OpenFileDialog1.FileNames(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Empties the whole list and discards any exception.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            Me.ListBox1.Items.Clear()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error Resume Next
        ' Cancelling leaves the previous folder in place. The label text is the only place the
        ' save folder is kept, and processing reads it from there.
        If (Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Me.locationLabel.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub UnitsComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitsComboBox.SelectedIndexChanged
        On Error Resume Next
        ' SelectedItem is compared as text against the three unit names. Any other item leaves
        ' myunit at its previous value.
        If UnitsComboBox.SelectedItem = "Pixel" Then
            myunit = Drawing.GraphicsUnit.Pixel
        ElseIf UnitsComboBox.SelectedItem = "Inch" Then
            myunit = Drawing.GraphicsUnit.Inch
        ElseIf UnitsComboBox.SelectedItem = "Millimeter" Then
            myunit = Drawing.GraphicsUnit.Millimeter
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Dim i As Integer = 0
        Dim sourceImage As Image
        Dim saveFolder As String = Me.locationLabel.Text
        ' The bar is set up before the folder check, so it becomes visible even when the method
        ' leaves early. Maximum equals the item count, so one step per file fills it: 4 files give
        ' Maximum 4, reached after the fourth file.
        Me.PB1.Visible = True
        Me.PB1.Maximum = Me.ListBox1.Items.Count
        Me.PB1.Step = 1
        Me.PB1.Value = 0

        If Me.locationLabel.Text = "" Then
            MsgBox("Please select save location", MsgBoxStyle.Critical)
            Exit Sub

        End If

        ' Any exception in the loop lands in the Catch. This includes an unreadable image in
        ' Image.FromFile or non-numeric width or height text in CInt. The batch then stops with the
        ' error's message, and the bar keeps its partial value.
        Try

            If saveFolder = "" Then
                MsgBox("Please select location to save files", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The upper bound is read once, when the loop starts.
            For i = 0 To Me.ListBox1.Items.Count - 1
                ' Lets the form repaint and the progress bar update between files, and Activate
                ' keeps the form in front.
                Application.DoEvents()
                Me.Activate()
                Dim myimgsave As String = Nothing
                Dim imgtoload As String = Me.ListBox1.Items.Item(i)
                ' Only the name and extension are kept, so C:\in\a.jpg with folder D:\out is saved
                ' to D:\out\a.jpg.
                myimgsave = Path.GetFileName(imgtoload)
                ' Image.FromFile keeps the source file open until the image is disposed.
                sourceImage = Image.FromFile(imgtoload)
                Dim myw As Integer = sourceImage.Width
                Dim myh As Integer = sourceImage.Height

                ' A 24-bit RGB bitmap with no alpha, the same size as the source, tagged at 72
                ' DPI. It is disposed below and is not passed to SavePhoto.
                Dim bmp As New Bitmap(myw, myh, Imaging.PixelFormat.Format24bppRgb)
                bmp.SetResolution(72, 72)

                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(sourceImage, 0, 0, myw, myh)
                    g.Clear(Color.White)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.SmoothingMode = SmoothingMode.AntiAlias
                    g.PixelOffsetMode = PixelOffsetMode.HighQuality
                    g.CompositingQuality = CompositingQuality.HighQuality
                    g.TextRenderingHint = TextRenderingHint.AntiAlias

                End Using
                Application.DoEvents()
                ' With rsize False, an 800x600 source is passed as 800x600. With rsize True, CInt
                ' reads the text boxes and rounds fractional text, so "640.6" becomes 641.
                If rsize = False Then
                    SavePhoto(Path.Combine(saveFolder, myimgsave), sourceImage.Width, sourceImage.Height, sourceImage)
                Else
                    SavePhoto(Path.Combine(saveFolder, myimgsave), CInt(Me.wTextBox.Text), CInt(Me.hTextBox.Text), sourceImage)
                End If

                ' Disposal comes after SavePhoto because sourceImage is passed into it. Disposing
                ' sourceImage also releases the lock on the source file.
                bmp.Dispose()
                sourceImage.Dispose()
                ' Advances the bar by Step, which is 1.
                Me.PB1.PerformStep()
                Application.DoEvents()
            Next
            ' With an empty list the loop never runs, so Done appears at once. The bar is reset to
            ' 0 but stays visible.
            MsgBox("Done!", MsgBoxStyle.Information)
            Me.PB1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radio buttons when the selection moves, and the Checked test
    ''' lets only the newly checked one act. This one shows the size inputs and sets rsize True, so
    ''' processing reads the typed size.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        On Error Resume Next
        If Me.RadioButton1.Checked = True Then
            Me.wLabel.Visible = True
            Me.hLabel.Visible = True
            Me.wTextBox.Visible = True
            Me.hTextBox.Visible = True
            Me.UnitsComboBox.Visible = True
            rsize = True
        End If

    End Sub

    ''' <summary>
    ''' Hides the size inputs and sets rsize False, so processing passes each image's own size.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        On Error Resume Next
        If Me.RadioButton2.Checked = True Then
            Me.wLabel.Visible = False
            Me.hLabel.Visible = False
            Me.wTextBox.Visible = False
            Me.hTextBox.Visible = False
            Me.UnitsComboBox.Visible = False
            rsize = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Yes ends the application through Application.Exit, and No returns with the form still
        ' open.
        Dim answer = MsgBox("Are you sure you want to quit? ", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Exit")
        If answer = MsgBoxResult.Yes Then
            Application.Exit()
        ElseIf answer = MsgBoxResult.No Then
            Exit Sub
        Else

        End If
    End Sub

    Private Sub ToolStripStatusLabel7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel7.Click
        On Error Resume Next
        ' Hands a web address to Process.Start, which opens it through the shell's default
        ' handler. Any failure is ignored.
        Process.Start("www.imagetools.example")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Try
            ' Shows the About form through its default instance and discards any exception.
            About.Visible = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        On Error Resume Next
        Dim answer = MsgBox("Are you sure you want to quit? ", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Exit")
        If answer = MsgBoxResult.Yes Then
            Application.Exit()
        ElseIf answer = MsgBoxResult.No Then
            Exit Sub
        Else

        End If
    End Sub

    Private Sub HelpFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpFileToolStripMenuItem.Click
        Try
            ' Opens help.pdf from the startup folder with the program associated with PDF files. A
            ' missing file or a missing association is reported in a message box.
            Process.Start(Application.StartupPath & "\help.pdf")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as Button5_Click, so a new pick replaces the list.
    ''' </summary>
    Private Sub LoadImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadImagesToolStripMenuItem.Click
        On Error Resume Next
        Me.OpenFileDialog1.Filter = "JPG Files (*.jpg)|*.jpg|GIF files (*.gif)|*.gif|BMP files (*.bmp)|*.bmp|PNG files (*.png)|*.png|All files (*.*)|*.*"
        Me.OpenFileDialog1.InitialDirectory = Application.StartupPath
        If (Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Me.ListBox1.Items.Clear()
            Dim i As Integer
            For i = 0 To (OpenFileDialog1.FileNames.Count - 1)
                Me.ListBox1.Items.Add(Me.OpenFileDialog1.FileNames(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button7_Click.
    ''' </summary>
    Private Sub SetSaveLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetSaveLocationToolStripMenuItem.Click
        On Error Resume Next
        If (Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            Me.locationLabel.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button3_Click.
    ''' </summary>
    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        On Error Resume Next
        If Me.ListBox1.SelectedIndex = -1 Then
            MsgBox("Please select an item to delete", MsgBoxStyle.Critical)
        Else
            Me.ListBox1.Items.RemoveAt(Me.ListBox1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Button8_Click.
    ''' </summary>
    Private Sub ClearAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllToolStripMenuItem.Click
        Try
            Me.ListBox1.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button6_Click. An exception on any file ends the batch with its message, after
    ''' every earlier file has already been passed to SavePhoto.
    ''' </summary>
    Private Sub ProcessImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcessImagesToolStripMenuItem.Click
        Dim i As Integer = 0
        Dim sourceImage As Image
        Dim saveFolder As String = Me.locationLabel.Text
        Me.PB1.Visible = True
        Me.PB1.Maximum = Me.ListBox1.Items.Count
        Me.PB1.Step = 1
        Me.PB1.Value = 0

        If Me.locationLabel.Text = "" Then
            MsgBox("Please select save location", MsgBoxStyle.Critical)
            Exit Sub

        End If

        Try

            If saveFolder = "" Then
                MsgBox("Please select location to save files", MsgBoxStyle.Critical)
                Exit Sub
            End If
            For i = 0 To Me.ListBox1.Items.Count - 1
                Application.DoEvents()
                Me.Activate()
                Dim myimgsave As String = Nothing
                Dim imgtoload As String = Me.ListBox1.Items.Item(i)
                myimgsave = Path.GetFileName(imgtoload)
                ' The source stays locked until sourceImage.Dispose below runs.
                sourceImage = Image.FromFile(imgtoload)
                Dim myw As Integer = sourceImage.Width
                Dim myh As Integer = sourceImage.Height

                Dim bmp As New Bitmap(myw, myh, Imaging.PixelFormat.Format24bppRgb)
                bmp.SetResolution(72, 72)

                Using g As Graphics = Graphics.FromImage(bmp)
                    g.DrawImage(sourceImage, 0, 0, myw, myh)
                    g.Clear(Color.White)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.SmoothingMode = SmoothingMode.AntiAlias
                    g.PixelOffsetMode = PixelOffsetMode.HighQuality
                    g.CompositingQuality = CompositingQuality.HighQuality
                    g.TextRenderingHint = TextRenderingHint.AntiAlias

                End Using
                Application.DoEvents()
                ' Chooses between the source's own size and the typed size, exactly as in
                ' Button6_Click.
                If rsize = False Then
                    SavePhoto(Path.Combine(saveFolder, myimgsave), sourceImage.Width, sourceImage.Height, sourceImage)
                Else
                    SavePhoto(Path.Combine(saveFolder, myimgsave), CInt(Me.wTextBox.Text), CInt(Me.hTextBox.Text), sourceImage)
                End If

                bmp.Dispose()
                sourceImage.Dispose()
                Me.PB1.PerformStep()
                Application.DoEvents()
            Next
            MsgBox("Done!", MsgBoxStyle.Information)
            Me.PB1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
