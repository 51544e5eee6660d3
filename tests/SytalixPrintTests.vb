Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

' SYTALIX print preview and Help > About.
Public Class SytalixPrintTests

    ' The page is the model window's back buffer copied by BitBlt (stubs/gdi32 under Mono).
    ' Print preview needs an installed printer, as on Windows (.ci/run adds a CUPS queue).
    <Fact>
    Public Sub PrintPreviewMakesOnePageCopiedFromTheModelWindow()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim document = SYTALIX.My.MyProject.Forms.Parent.myPrintDocument
                 ' Refreshing first makes the back buffer hold the current drawing before it is
                 ' rendered into the reference bitmap.
                 model.Refresh()
                 Dim shown As New Bitmap(model.Panel1.Width, model.Panel1.Height)
                 Using g = Graphics.FromImage(shown)
                     model.myBuffer.Render(g)
                 End Using
                 ' The preview controller renders pages to images instead of a printer. The
                 ' document's own controller is saved and put back in Finally, so later prints use
                 ' it again.
                 Dim preview As New PreviewPrintController()
                 Dim controller = document.PrintController
                 document.PrintController = preview
                 Try
                     document.Print()
                 Finally
                     document.PrintController = controller
                 End Try
                 Dim pages = preview.GetPreviewPageInfo()
                 Assert.Single(pages)
                 Dim page = CType(pages(0).Image, Bitmap)
                 Dim drawn = 0
                 ' Every second pixel in each direction is sampled over the overlap of both
                 ' images; a 600 x 400 panel gives 300 x 200 = 60000 samples.
                 For x = 0 To Math.Min(shown.Width, page.Width) - 1 Step 2
                     For y = 0 To Math.Min(shown.Height, page.Height) - 1 Step 2
                         Assert.Equal(shown.GetPixel(x, y).ToArgb(), page.GetPixel(x, y).ToArgb())
                         ' Counting samples that differ from the panel's background lets the check
                         ' below reject a page that matches only because both images are blank.
                         If shown.GetPixel(x, y).ToArgb() <> model.PanelBackColor.ToArgb() Then drawn += 1
                     Next
                 Next
                 Assert.True(drawn > 100)
             End Sub)
    End Sub

    ' The jobs of the CUPS queues, done or not.
    Private Shared Function QueuedJobs() As Integer
        ' With -W all -o, lpstat lists done and pending jobs. Its output is redirected, and empty
        ' entries are dropped, so no jobs counts as 0.
        Using lpstat = Process.Start(New ProcessStartInfo("lpstat", "-W all -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim listed = lpstat.StandardOutput.ReadToEnd()
            ' Reading to the end before WaitForExit keeps a full output pipe from blocking the
            ' child process.
            lpstat.WaitForExit()
            Return listed.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
        End Using
    End Function

    ' File > Print > OK after a Print Preview sends the page to the printer (a job reaches the
    ' queue, .ci/run's "Virtual").
    <Fact>
    Public Sub PrintAfterPrintPreviewReachesThePrinter()
        OnUi(Sub()
                 ImportedExample()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 ' The preview closes as soon as it appears, so the menu click returns.
                 WhenShown(Of PrintPreviewDialog)(Sub(preview) preview.Close())
                 parent.PrintPreviewToolStripMenuItem.PerformClick()
                 ' Jobs are counted after the preview and before printing, so only the print's job
                 ' can raise the count.
                 Dim jobs = QueuedJobs()
                 Dim timer As New Timer With {.Interval = 50}
                 AddHandler timer.Tick, Sub()
                                            ' The print dialog is recognised by its "Print" title
                                            ' and a set AcceptButton, which is clicked as OK.
                                            Dim dialog = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Visible And f.Text = "Print" And f.AcceptButton IsNot Nothing)
                                            If dialog Is Nothing Then Return
                                            timer.Stop()
                                            dialog.AcceptButton.PerformClick()
                                        End Sub
                 timer.Start()
                 parent.PrintToolStripMenuItem.PerformClick()
                 Assert.Equal(jobs + 1, QueuedJobs())
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutOpensTheSplashWindowAndAClickClosesIt()
        OnUi(Sub()
                 SYTALIX.My.MyProject.Forms.Parent.AboutToolStripMenuItem.PerformClick()
                 Dim splash = SYTALIX.My.MyProject.Forms.SplashScreen
                 Assert.True(splash.Visible)
                 Assert.True(splash.Label1.Visible)
                 Assert.StartsWith("Version ", splash.Label1.Text)
                 ' Control.OnClick is not public, so reflection raises the label's Click. The
                 ' splash is then expected to be disposed.
                 splash.Label1.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(splash.Label1, New Object() {EventArgs.Empty})
                 Assert.True(splash.IsDisposed)
             End Sub)
    End Sub

End Class
