' Hosts the main window's file, toolbar and licence handling for a multiple-document editor, with
' every command acting on whichever child window `childform` currently points to. Loading the form
' opens the first child window, lays out four tool strips and runs a modal setup dialog.
' Activating a child copies its display flags into the toggle buttons, and each toggle handler
' writes its new state back to the child and repaints it. `myloader` runs an external program
' through temporary files and turns the number it writes back into 1 or 0.
Imports System.IO
Imports System.Data
Imports System.Diagnostics
Partial Public Class Parent
    Inherits System.Windows.Forms.Form

    Private Sub Parent_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown


    End Sub
    ''' <summary>
    ''' Runs on form load, not on a menu click. `newfile` comes first so that the later `childform`
    ''' calls act on the new child window.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        newfile()

        'Rendering Settings
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.ResizeRedraw, True)

        ' Each strip is placed from the bounds of an earlier strip, giving two rows. If
        ' `MainTools` is 200 wide and 25 tall, `ViewTools` starts at x 200 and `ActionTools` at y
        ' 25.
        ToolStripPanel1.Controls.Add(Me.MainTools)
        MainTools.Location = New Point(0, 0)
        ToolStripPanel1.Controls.Add(Me.ViewTools)
        ViewTools.Location = New Point(MainTools.Right, 0)
        ToolStripPanel1.Controls.Add(Me.ActionTools)
        ActionTools.Location = New Point(0, MainTools.Bottom)
        ToolStripPanel1.Controls.Add(Me.DesignToolbar)
        DesignToolbar.Location = New Point(ActionTools.Right, ViewTools.Bottom)
        ' `Command()` returns the command-line arguments, so this import runs only when the
        ' program is started with arguments.
        If Command() <> "" Then
            childform.openlc()
        End If


        Me.HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\PLPosthelp.chm"

        ' The dialog is modal, so the slab regions are registered only after it closes.
        Model_setup.ShowDialog()

        childform.SmartSlabRegions.Add(childform.MainModelSlabRegion)
        childform.EditSlabWindows.Add(childform.MainModelSlabRegionEditWindow)

    End Sub
    ''' <summary>
    ''' Returns 1 only when the external program reports code 10. Every other code, and any
    ''' exception, shows a message and returns 0.
    ''' </summary>
    Private Function myloader() As Integer
        Dim path As String = My.Application.Info.DirectoryPath
        ' Splits the path and rejoins all but the last folder, giving the parent folder with a
        ' trailing backslash. "C:\App\bin" gives words {"C:","App","bin"}, len 1, and path2
        ' "C:\App\".
        Dim words As String() = path.Split(New Char() {"\"c})
        Dim len As Integer = words.Length - 2
        Dim ii As Integer = 0
        Dim path2 As String = ""
        Dim content As String
        Dim filename As String
        Dim plProcess As Process
        Dim Ver As Integer

        Do While (ii <= len)
            path2 = path2 & words(ii) & "\"

            ii = ii + 1

        Loop
        filename = path2 & "$PLcNO$" & ".run"
        ' Legacy file number 1 is reused for each file, so each `FileOpen` must be matched by a
        ' `FileClose` before the next one.
        FileOpen(1, filename, OpenMode.Output, OpenAccess.Write)
        Print(1, "8084" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)
        Print(1, ".\nul" & vbCrLf)

        FileClose(1)
        filename = path2 & "$run$" & "."

        FileOpen(1, filename, OpenMode.Output, OpenAccess.Write)
        ' Written without a line ending, so this file holds only the full path of the file written
        ' above.
        Print(1, path2 & "$PLcNO$.run")
        FileClose(1)
        plProcess = New System.Diagnostics.Process
        ' a 'False' value means a window is shown for it
        plProcess.StartInfo.CreateNoWindow = True
        plProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        ' Window style settings (Hidden, maximized and minimized)

        plProcess.StartInfo.FileName = path2 & "PL" & ".exe"

        ' The process runs with the parent folder as the current directory. Only code 10 restores
        ' the application folder, so every other outcome leaves the current directory at path2.
        Directory.SetCurrentDirectory(path2)
        Try
            plProcess.Start()
            ' `WaitForExit` blocks the UI until the program ends, so the version file can be read
            ' only after the program has written it.
            plProcess.WaitForExit()

            filename = path2 & "PL$VER$" & "."
            FileOpen(1, filename, OpenMode.Input, OpenAccess.Read)
            Input(1, Ver)
            FileClose(1)
            plProcess.Close()
            ' The temporary files are deleted only after a successful read. If any earlier step
            ' throws, they stay on disk.
            Kill(path2 & "PL$VER$")
            Kill(path2 & "$PLcNO$" & ".run")
            Kill(path2 & "$run$")

            Select Case Ver
                Case 4
                    MsgBox("You have no LIC for your PLPAK " & vbCrLf & "Please contact sales@vendor.example to buy LIC ")
                    Return (0)
                Case 8
                    MsgBox("Your LIC is invalid " & vbCrLf & "Please contact sales@vendor.example for help ")
                    Return (0)
                Case 6
                    MsgBox("You have STUDENT LIC for your PLPAK " & vbCrLf & "Please contact sales@vendor.example to upgrade your LIC ")
                    Return (0)
                Case 10
                    Directory.SetCurrentDirectory(path)
                    Return (1)
                ' Code 12 returns nothing here. Like `Case Else`, it falls through to the `Return
                ' (0)` after the block.
                Case 12
                    MsgBox("You have TRIAL LIC for your PLPAK " & vbCrLf & "Please contact sales@vendor.example to upgrade your LIC ")
                Case Else
                    MsgBox(" LIC ERROR " & vbCrLf & "Please contact support@vendor.example for help ")
            End Select
            Return (0)
        Catch ex As Exception
            MsgBox("Please reinstall your PLDesign " & vbCrLf & "Please contact support@vendor.example for help ")
            Return (0)
        End Try
    End Function

    Private Sub InputFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click, ImportButton.Click

        importinput()

    End Sub

    Private Sub Parent_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MdiChildActivate
        ' When the last child closes, `ActiveMdiChild` is `Nothing`, so the toolbar refresh is
        ' skipped.
        childform = ActiveMdiChild
        If childform IsNot Nothing Then
            UpdateToolBars()
            UpdateStatus()
        End If
    End Sub

    ''' <summary>
    ''' Copies each display flag of the active child into its button. Switching windows therefore
    ''' shows that window's own settings, not the previous one's.
    ''' </summary>
    Private Sub UpdateToolBars()
        GridButton.Checked = childform.Gridbool
        AxesButton.Checked = childform.Axesbool
        NodesButton.Checked = childform.nodesbool
        PointsButton.Checked = childform.Pointsbool
        ElementsButton.Checked = childform.Elementsbool
        ColumnsButton.Checked = childform.Columnsbool
        CellsButton.Checked = childform.Cellsbool
        InternalPointsButton.Checked = childform.IntPointsbool
        AdditionalInternalPointsButton.Checked = childform.AddIntPointsbool
        NodesNosButton.Checked = childform.NodesNosbool
        PointsNosButton.Checked = childform.PointsNosbool
        ElementsNosButton.Checked = childform.ElementsNosbool
        IntPtsNosButton.Checked = childform.IntPointsNosbool
        AddIntPtsNosButton.Checked = childform.AddIntPointsNosbool
        ElementsDirButton.Checked = childform.ElementsDirbool
        ElementsNorButton.Checked = childform.ElementsNormalsbool
        BCButton.Checked = childform.DrawBCbool
        BCLegendButton.Checked = childform.DrawBCLegendbool
        ColumnsInfoButton.Checked = childform.ColumnsInfobool
        CellsInfoButton.Checked = childform.CellsInfobool

    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hides the progress bar after `ImportLC` returns, whatever state the import left it in.
    ''' </summary>
    Public Sub importinput()
        childform.ImportLC()
        StatusProgressBar.Visible = False
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        ' Saving always asks for a file name. Cancelling the dialog writes nothing.
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            childform.SaveResults(SaveFileDialog.FileName())
        End If

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            childform.OpenResults(OpenFileDialog.FileName())
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        SplashScreen.Show()
        SplashScreen.Label1.Visible = True
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        childform.zoomextents()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        childform.Invalidate()
    End Sub

    Private Sub InputTablesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InputTables.Show()
    End Sub

    ''' <summary>
    ''' Zooms to fit first, then invalidates, so the repaint uses the new extents.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        childform.zoomextents()
        childform.Invalidate()
    End Sub

    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles RefreshButton.Click
        childform.Invalidate()
    End Sub

    Private Sub InputTablesButton_Click_1(sender As Object, e As EventArgs) Handles InputTablesButton.Click
        InputTables.Show()
    End Sub

    ''' <summary>
    ''' The two menu items share one state. The first is flipped and the second copies it, while the
    ''' toolbar visibility is flipped separately, so they stay in step only if they start matching.
    ''' </summary>
    Private Sub ToolStripMenuMain_Click(sender As Object, e As EventArgs) Handles ToolStripMenuMain.Click, ToolStripMenuItemMain.Click

        ToolStripMenuMain.Checked = Not ToolStripMenuMain.Checked
        ToolStripMenuItemMain.Checked = ToolStripMenuMain.Checked
        MainTools.Visible = Not MainTools.Visible
    End Sub

    Private Sub ToolStripMenuView_Click(sender As Object, e As EventArgs) Handles ToolStripMenuView.Click, ToolStripMenuItemView.Click

        ToolStripMenuView.Checked = Not ToolStripMenuView.Checked
        ToolStripMenuItemView.Checked = ToolStripMenuView.Checked
        ViewTools.Visible = Not ViewTools.Visible
    End Sub

    ''' <summary>
    ''' Flips the button, pushes its state into the child, then invalidates so the next paint uses
    ''' the new flag. The other toggle handlers follow the same pattern.
    ''' </summary>
    Private Sub NodesButton_Click(sender As Object, e As EventArgs) Handles NodesButton.Click

        NodesButton.Checked = Not NodesButton.Checked
        childform.nodesbool = NodesButton.Checked
        childform.Invalidate()
    End Sub

    Private Sub PointsButton_Click(sender As Object, e As EventArgs) Handles PointsButton.Click
        PointsButton.Checked = Not PointsButton.Checked
        childform.Pointsbool = PointsButton.Checked
        childform.Invalidate()
    End Sub

    Private Sub ElementsButton_Click(sender As Object, e As EventArgs) Handles ElementsButton.Click

        ElementsButton.Checked = Not ElementsButton.Checked
        childform.Elementsbool = ElementsButton.Checked
        childform.Invalidate()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        childform.zoomwindow()
        ' The hand cursor goes on `Panel1` of the child, not on the main form.
        childform.Panel1.Cursor = Cursors.Hand
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        childform.Pan()
    End Sub
    ''' <summary>
    ''' Clears seven tables before `ReadXml`, which loads into the existing dataset, so rows from
    ''' the file replace these tables' rows instead of being added to them.
    ''' </summary>
    Friend Sub openfile()
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            childform.MyDataset.Extreme_Points.Rows.Clear()
            childform.MyDataset.Nodes.Rows.Clear()
            childform.MyDataset.Elements_Nodes.Rows.Clear()
            childform.MyDataset.Element_Connectivity.Rows.Clear()
            childform.MyDataset.Internal_points.Rows.Clear()
            childform.MyDataset.Cells.Rows.Clear()
            childform.MyDataset.Columns.Rows.Clear()
            childform.MyDataset.ReadXml(OpenFileDialog.FileName())

            childform.zoomextents()


        End If
    End Sub
    ''' <summary>
    ''' Allows at most 10 child windows. Index `Count - 1` is the window just added. `Str` puts a
    ''' leading space before positive numbers, so the third window gets the title "Project 3".
    ''' </summary>
    Private Sub newfile()

        If childForms.Count < 10 Then
            childForms.Add(New Geometry)
            childForms(childForms.Count - 1).Text = "Project" & Str(childForms.Count)
            childForms(childForms.Count - 1).MdiParent = Me
            childForms(childForms.Count - 1).Show()
        Else
            MsgBox("Number of windows can not exceed 10")
        End If

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton.Click
        ' Seeds the dialog from the document, then copies the chosen settings back on OK, so the
        ' choice carries over to the next print.
        myPrintDialog.PrinterSettings = myPrintDocument.PrinterSettings
        If myPrintDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myPrintDocument.PrinterSettings = myPrintDialog.PrinterSettings
            myPrintDocument.Print()
        End If
    End Sub
End Class
