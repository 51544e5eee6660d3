Imports System.Windows.Forms

' SYTALIX import of the example model and what follows it.
Public Class SytalixImportTests

    ''' <summary>
    ''' The import fills each of these collections separately; the case names are compared as an
    ''' ordered array, so the import must yield C1 before C2.
    ''' </summary>
    <Fact>
    Public Sub ImportReadsTheExampleModelItsBeamsAndItsCases()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Assert.Equal(36, model.MyDataset.Tables("Extreme Points").Rows.Count)
                 Assert.Equal(8, model.MyDataset.Tables("Element Connectivity").Rows.Count)
                 Assert.Equal(7, model.SmartColumns.Count)
                 Assert.Equal(1, model.Openings.Count)
                 Assert.Equal(2, model.myBeamsPlot.Elements.Count)
                 Assert.Equal(New String() {"C1", "C2"}, model.Cases.Cast(Of SYTALIX.Results.LoadCase)().Select(Function(c) c.Name).ToArray())
             End Sub)
    End Sub

    ' Import LC cancelled in a window that already holds a model adds no second main contour or
    ' column set.
    <Fact>
    Public Sub ImportCancelledAfterAnImportAddsNothing()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' The two counts are kept in one array so that the last assertion compares
                 ' contours and columns together, element by element.
                 Dim before = {model.SmartContours.Count, model.SmartColumns.Count}
                 ' The menu click below does not return until the file dialog closes, so a 50 ms
                 ' timer polls from the dialog's message loop for a visible form titled like the
                 ' model's import dialog. It stops itself before clicking Cancel so that a later
                 ' tick cannot click again.
                 Dim timer As New Timer With {.Interval = 50}
                 AddHandler timer.Tick, Sub()
                                            Dim shown = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Visible And f.Text = model.ImportFileDialog.Title)
                                            ' Until the dialog is on screen, each tick returns
                                            ' without doing anything.
                                            If shown Is Nothing Then Return
                                            timer.Stop()
                                            shown.CancelButton.PerformClick()
                                        End Sub
                 timer.Start()
                 SYTALIX.My.MyProject.Forms.Parent.ImportToolStripMenuItem.PerformClick()
                 ' This runs only after the cancelled dialog has closed and the menu handler has
                 ' returned.
                 Assert.Equal(before, {model.SmartContours.Count, model.SmartColumns.Count})
             End Sub)
    End Sub

    <Fact>
    Public Sub CaseDialogPicksTheSecondCaseAndTheStatusBarShowsIt()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 ' The handler is registered before the menu click that opens the dialog. It picks
                 ' index 1, the second case, and confirms with Button1.
                 WhenShown(Of SYTALIX.CasesDialog)(Sub(dialog)
                                                       dialog.ListBox1.SelectedIndex = 1
                                                       dialog.Button1.PerformClick()
                                                   End Sub)
                 parent.SelectCaseMenuItem.PerformClick()
                 ' Queued window messages are processed here, before the case and the status label
                 ' are read.
                 Application.DoEvents()
                 Try
                     Assert.Equal("C2", model.CurrentCase.Name)
                     Assert.Equal("C2", parent.CaseStatusLabel.Text)
                 Finally
                     ' The other tests work on the first case.
                     WhenShown(Of SYTALIX.CasesDialog)(Sub(dialog)
                                                           ' Because this is in Finally, the first case is
                                                           ' restored even when an assertion above fails.
                                                           dialog.ListBox1.SelectedIndex = 0
                                                           dialog.Button1.PerformClick()
                                                       End Sub)
                     parent.SelectCaseMenuItem.PerformClick()
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickOnThePointsCountShowsTheImportedPoints()
        OnUi(Sub()
                 ImportedExample()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 ' ToolStripItem.OnDoubleClick is not public, so reflection calls it on the points
                 ' label to raise its DoubleClick as a user's double-click would.
                 GetType(ToolStripItem).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(parent.PointsStatusLabel, {EventArgs.Empty})
                 Dim tables = SYTALIX.My.MyProject.Forms.InputTables
                 Assert.Same(tables.TabPage2, tables.TabControl1.SelectedTab)
                 ' The F suffix makes the expected value a Single, so it can equal the boxed
                 ' Single the grid cell holds.
                 Assert.Equal(6.0F, tables.DataGridView2.Rows(1).Cells(0).Value)
                 tables.Close()
             End Sub)
    End Sub

End Class
