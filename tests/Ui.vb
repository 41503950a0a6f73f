<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows in a test as a user would: each test on a thread of its own, where
''' the default Form1 is new, and each modal box answered from a timer started before the click.
''' </summary>
Module Ui

    ''' <summary>Runs body on a new STA thread, closes what it left open and rethrows what it threw.</summary>
    Public Sub OnUiThread(body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                     For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         open.Dispose()
                                     Next
                                 End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        ' A box that no timer answers would wait for ever: fail instead.
        If Not worker.Join(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("a box was left unanswered")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>The program's main window, the default Form1, shown.</summary>
    Public Function MainWindow() As SydeVio.Form1
        Dim window = SydeVio.My.MyProject.Forms.Form1
        window.Show()
        Return window
    End Function

    ''' <summary>
    ''' Hands the next modal box that opens to answer. Returns the list that gets the message of the
    ''' message box answered, if one is.
    ''' </summary>
    Public Function WhenBoxOpens(answer As Action(Of Form)) As List(Of String)
        Dim messages As New List(Of String)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                   If box Is Nothing Then Return
                                   timer.Stop()
                                   ' Mono's message box keeps its message in this field and paints it itself.
                                   Dim message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   If message IsNot Nothing Then messages.Add(CStr(message.GetValue(box)))
                                   answer(box)
                               End Sub
        timer.Start()
        Return messages
    End Function

    ''' <summary>Answers the next message box with its button named button ("OK", "Yes", "No").</summary>
    Public Function Answer(button As String) As List(Of String)
        Return WhenBoxOpens(Sub(box) box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick())
    End Function

    ''' <summary>Answers the next file dialog by typing names into its file-name box and accepting.</summary>
    Public Sub PickFiles(names As String)
        WhenBoxOpens(Sub(box)
                         Dim nameBox = AllControls(box).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                         nameBox.Text = names
                         box.AcceptButton.PerformClick()
                     End Sub)
    End Sub

    Private Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "sydevio-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Writes an image of noise (detail that JPEG quality shows in the size) and returns its path.</summary>
    Public Function MakeImage(folder As String, name As String, width As Integer, height As Integer) As String
        Dim file = Path.Combine(folder, name)
        Dim noise As New Random(1)
        Using picture As New Bitmap(width, height)
            For x = 0 To width - 1
                For y = 0 To height - 1
                    picture.SetPixel(x, y, Color.FromArgb(noise.Next(256), noise.Next(256), noise.Next(256)))
                Next
            Next
            picture.Save(file, If(name.EndsWith(".jpg"), ImageFormat.Jpeg, ImageFormat.Png))
        End Using
        Return file
    End Function

End Module
