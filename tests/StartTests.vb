''' <summary>
''' Covers the program's start-up and its Help menu. The start test runs the real application object
''' with no arguments, so app.Run blocks until its main window closes. A WinForms timer started
''' beforehand fires on that same message loop. It records the open form's identity, button image
''' and icon, then closes the form so Run returns and the assertions can run. The other tests click
''' Help menu items on the shown Form1 and check the About form or the help PDF.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartRunsTheDefaultForm1WithItsResources()
        OnUiThread(Sub()
                       Dim app = SydeVio.My.MyProject.Application
                       Dim isDefaultForm1 = False, buttonImage As Image = Nothing, icon As Icon = Nothing
                       Dim timer As New Windows.Forms.Timer With {.Interval = 100}
                       AddHandler timer.Tick, Sub()
                                                  timer.Stop()
                                                  ' OpenForms(0) is the first form the application
                                                  ' opened; the cast fails the test unless that is a
                                                  ' Form1.
                                                  Dim window = CType(app.OpenForms(0), SydeVio.Form1)
                                                  ' The reference comparison proves Run started the
                                                  ' default instance, not some other Form1 object.
                                                  isDefaultForm1 = window Is SydeVio.My.MyProject.Forms.Form1
                                                  buttonImage = window.Button1.Image
                                                  icon = window.Icon
                                                  window.Close()
                                              End Sub
                       timer.Start()
                       app.Run(New String() {})
                       Assert.True(isDefaultForm1)
                       Assert.NotNull(buttonImage)
                       Assert.NotNull(icon)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheAboutForm()
        OnUiThread(Sub()
                       MainWindow().AboutToolStripMenuItem.PerformClick()
                       Assert.True(SydeVio.My.MyProject.Forms.About.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpFileHasItsPdfBesideTheProgram()
        OnUiThread(Sub()
                       ' The program's folder, where Application.StartupPath points when it runs (CodeBase is
                       ' where the test runner found SydeVio.exe, before copying it).
                       Dim program = New Uri(GetType(SydeVio.Form1).Assembly.CodeBase).LocalPath
                       Dim help = Path.Combine(Path.GetDirectoryName(program), "help.pdf")
                       ' Every PDF file begins with the %PDF header, so reading it as text is
                       ' enough to confirm a real PDF sits beside the program.
                       Assert.StartsWith("%PDF", File.ReadAllText(help))
                       ' Mono can't hand the PDF to a viewer here: the handler shows the error's message.
                       Answer("OK")
                       ' The handler has to catch the failure itself: an exception escaping the
                       ' click would reach OnUiThread and fail the test.
                       MainWindow().HelpFileToolStripMenuItem.PerformClick()
                   End Sub)
    End Sub

End Class
