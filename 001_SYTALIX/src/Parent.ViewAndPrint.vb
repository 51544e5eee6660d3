' Display toggles, printing, the status bar, MDI window layout, file drag-and-drop and context
' help for the main MDI form, all acting on whichever child window the shared childform field
' points at. Most toolbar handlers flip their own Checked state, copy it into a flag on childform,
' then call Invalidate so the child repaints with the new setting. The layout and drag-drop
' handlers loop over childForms and reassign childform to each window in turn, so afterwards it
' refers to the last child in the list. Printing copies the child's back buffer into a bitmap and
' draws that onto the page. Hover handlers record the help topic of the last control the mouse
' rested on.
Imports Microsoft.Office.Interop
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports SYTALIX.GraphicsObjects.GraphicsLib
Imports System.Drawing.Printing
Imports System.Collections.Generic
Imports Microsoft.VisualBasic


Partial Public Class Parent
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Prints one page holding the current child's drawing. The child's buffer is copied with GDI
	''' BitBlt into a bitmap the size of Panel1, and the bitmap is drawn at the page origin.
	''' HasMorePages is never set, so printing stops after this page.
	''' </summary>
	Public Sub myPrintDocument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles myPrintDocument.PrintPage
		Dim wdc As IntPtr
		Dim mdc As IntPtr


		' This constructor takes its resolution from the buffer's Graphics, so the copy keeps the
		' screen's DPI.
		Dim mymap As New Bitmap(childform.Panel1.Width, childform.Panel1.Height, childform.myBuffer.Graphics)
		' The buffer's Graphics cannot be drawn on while its HDC is held, so it must be released
		' before anything else paints into it.
		mdc = childform.myBuffer.Graphics.GetHdc

		Dim graf As Graphics = Graphics.FromImage(mymap)
		wdc = graf.GetHdc


		' &HCC0020 is the Win32 SRCCOPY raster operation: source pixels are copied unchanged,
		' top-left to top-left.
		BitBlt(wdc, 0, 0, childform.Panel1.Width, childform.Panel1.Height, mdc, 0, 0, &HCC0020)


		' Both device contexts are released before DrawImage, because the bitmap stays locked
		' while graf holds its HDC.
		childform.myBuffer.Graphics.ReleaseHdc(mdc)
		graf.ReleaseHdc()
		e.Graphics.DrawImage(mymap, 0, 0)
		graf.Dispose()
		mymap.Dispose()
	End Sub
	''' <summary>
	''' Flips the child flag by itself rather than copying Checked into it, so the button and the
	''' flag stay matched only if they started matched. No Invalidate follows, so the change appears
	''' at the next repaint.
	''' </summary>
	Private Sub DrawIntPtsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DrawIntPtsButton.Click
		DrawIntPtsButton.Checked = Not (DrawIntPtsButton.Checked)
		childform.drawinginternalpoints = Not (childform.drawinginternalpoints)


	End Sub

	''' <summary>
	''' Same pattern as the toggles below: flip the button, copy its new Checked value into the
	''' child's flag, and Invalidate so the child repaints with the setting.
	''' </summary>
	Private Sub NodesNosButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NodesNosButton.Click
		NodesNosButton.Checked = Not (NodesNosButton.Checked)
			childform.NodesNosbool = NodesNosButton.Checked
			childform.Invalidate()

	End Sub

	Private Sub PointsNosButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PointsNosButton.Click
		PointsNosButton.Checked = Not (PointsNosButton.Checked)
			childform.PointsNosbool = PointsNosButton.Checked
		childform.Invalidate()
	End Sub

	''' <summary>
	''' Handles ElementsNosButton despite its name, and drives ElementsNosbool on the child.
	''' </summary>
	Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ElementsNosButton.Click
		ElementsNosButton.Checked = Not (ElementsNosButton.Checked)
			childform.ElementsNosbool = ElementsNosButton.Checked
			childform.Invalidate()

	End Sub

	Private Sub AxesButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AxesButton.Click
		AxesButton.Checked = Not (AxesButton.Checked)
			childform.Axesbool = AxesButton.Checked
			childform.Invalidate()

	End Sub

    Private Sub InternalPointsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InternalPointsButton.Click
        InternalPointsButton.Checked = Not (InternalPointsButton.Checked)
			childform.IntPointsbool = InternalPointsButton.Checked
			childform.Invalidate()

    End Sub

	Private Sub ColumnsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ColumnsButton.Click
		ColumnsButton.Checked = Not (ColumnsButton.Checked)
		childform.Columnsbool = ColumnsButton.Checked
		childform.Invalidate()
	End Sub

	Private Sub CellsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CellsButton.Click
		CellsButton.Checked = Not (CellsButton.Checked)
		childform.Cellsbool = CellsButton.Checked
		childform.Invalidate()
	End Sub

    Private Sub IntPtsNosButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IntPtsNosButton.Click
        IntPtsNosButton.Checked = Not (IntPtsNosButton.Checked)
        childform.IntPointsNosbool = IntPtsNosButton.Checked
        childform.Invalidate()
    End Sub


    Private Sub ElementsDirButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ElementsDirButton.Click
        ElementsDirButton.Checked = Not (ElementsDirButton.Checked)
        childform.ElementsDirbool = ElementsDirButton.Checked
        childform.Invalidate()
    End Sub

    Private Sub ElementsNorButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ElementsNorButton.Click
        ElementsNorButton.Checked = Not (ElementsNorButton.Checked)
        childform.ElementsNormalsbool = ElementsNorButton.Checked
        childform.Invalidate()
    End Sub

    Private Sub GridButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridButton.Click
        GridButton.Checked = Not (GridButton.Checked)
        childform.Gridbool = GridButton.Checked
        childform.Invalidate()
    End Sub


	''' <summary>
	''' Shared by the menu item and the toolbar button. The preview runs PrintPage against
	''' myPrintDocument, so it shows what printing would produce with the current page setup.
	''' </summary>
	Private Sub PrintPreviewButton2_Click(sender As System.Object, e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click, PrintPreviewButton2.Click
		PrintPreviewDialog1.Document = myPrintDocument
		PrintPreviewDialog1.Document.PrinterSettings = myPrintDocument.PrinterSettings

		' The preview leaves its own controller on the document under Mono; printing takes the one
		' it had before again.
		Dim controller As PrintController = myPrintDocument.PrintController
		' ShowDialog blocks until the preview is closed, so the controller is put back only after
		' the preview has finished with it.
		PrintPreviewDialog1.ShowDialog()
		myPrintDocument.PrintController = controller
	End Sub

	''' <summary>
	''' Refreshes every status label from the current child's dataset. It needs childform and its
	''' MyDataset to be set, and it must be called again after the dataset changes, because the
	''' labels do not update themselves. The &amp; operator turns each count into text, for example
	''' 12 becomes "12 Nodes".
	''' </summary>
	Friend Sub UpdateStatus()
		NodesStatusLabel.Text = childform.MyDataset.Nodes.Count & " Nodes"

		PointsStatusLabel.Text = childform.MyDataset.Extreme_Points.Count & " Points"

		ElementsStatusLabel.Text = childform.MyDataset.Element_Connectivity.Count & " Elements"

		ColumnsStatusLabel.Text = childform.MyDataset.Columns.Count & " columns"
		CellsStatusLabel.Text = childform.MyDataset.Cells.Count & " Cells"
		' The opening count comes from the child form rather than the dataset, so 3 surfaces with
		' 1 opening reads "3 Surfaces (1 Openings)", with no singular form.
		SurfacesStatusLabel.Text = childform.MyDataset.Surfaces.Count & " Surfaces (" & childform.OpeningsCount & " Openings)"
		IntPtsStatusLabel.Text = childform.MyDataset.Internal_points.Count & " Internal Points"
		AddIntPtsStatusLabel.Text = childform.MyDataset.Additional_Internal_Points.Count & " Add. Internal Points"

	End Sub

	''' <summary>
	''' Each status label double-click opens InputTables on one tab chosen by its zero-based index,
	''' so TabPages(1) is the second tab. These indices must follow the tab order in InputTables,
	''' and an index beyond the tab count throws.
	''' </summary>
	Private Sub PointsStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PointsStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(1)

	End Sub

	Private Sub NodesStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NodesStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(2)


	End Sub

	Private Sub ElementsStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ElementsStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(4)


	End Sub

	Private Sub IntPtsStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IntPtsStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(5)
	End Sub

	Private Sub CellsStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CellsStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(6)


	End Sub

	Private Sub ColumnsStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ColumnsStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(7)

	End Sub

	Private Sub SurfacesStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SurfacesStatusLabel.DoubleClick
		InputTables.Show()
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(8)

	End Sub

	Private Sub ColorsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)



	End Sub

	Private Sub FontsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

	''' <summary>
	''' On OK, the chosen printer settings replace the document's. OriginAtMargins makes the 0,0
	''' used in PrintPage the top-left margin corner instead of the paper corner. Cancel leaves the
	''' document unchanged.
	''' </summary>
	Private Sub PageSetupMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PageSetupMenuItem.Click
		PageSetupDialog1.Document = myPrintDocument


		If (PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
			myPrintDocument.PrinterSettings = PageSetupDialog1.PrinterSettings
			myPrintDocument.OriginAtMargins = True

		End If

	End Sub

    Private Sub RunFileMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        childform.importrun()

    End Sub

    Private Sub AddIntPtsMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

        childform.ImportAIP()

    End Sub

    ''' <summary>
    ''' The additional-internal-points toggles follow the same button-to-flag-to-Invalidate pattern.
    ''' </summary>
    Private Sub AdditionalInternalPointsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AdditionalInternalPointsButton.Click
        AdditionalInternalPointsButton.Checked = Not (AdditionalInternalPointsButton.Checked)
        childform.AddIntPointsbool = AdditionalInternalPointsButton.Checked
        childform.Invalidate()

    End Sub

	Private Sub AdditionalInternalPointsNosButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddIntPtsNosButton.Click
		AddIntPtsNosButton.Checked = Not (AddIntPtsNosButton.Checked)
		childform.AddIntPointsNosbool = AddIntPtsNosButton.Checked
		childform.Invalidate()

	End Sub

	Private Sub AddIntPtsStatusLabel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddIntPtsStatusLabel.DoubleClick
		InputTables.Show()
		' Index 11 is the twelfth tab, the one this label is tied to.
		InputTables.TabControl1.SelectedTab = InputTables.TabControl1.TabPages(11)

	End Sub

	''' <summary>
	''' Boundary-condition display and its legend are separate flags, so the legend can be drawn
	''' without the conditions.
	''' </summary>
	Private Sub BCButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCButton.Click
		BCButton.Checked = Not (BCButton.Checked)
		childform.DrawBCbool = BCButton.Checked
		childform.Invalidate()

	End Sub

	Private Sub BCLegendButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BCLegendButton.Click
		BCLegendButton.Checked = Not BCLegendButton.Checked
		childform.DrawBCLegendbool = BCLegendButton.Checked
		childform.Invalidate()
	End Sub

	''' <summary>
	''' The info toggles for columns and cells follow the same pattern.
	''' </summary>
	Private Sub ColumnsInfoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ColumnsInfoButton.Click
		ColumnsInfoButton.Checked = Not (ColumnsInfoButton.Checked)
		childform.ColumnsInfobool = ColumnsInfoButton.Checked

		childform.Invalidate()

	End Sub

	Private Sub CellsInfoButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CellsInfoButton.Click
		CellsInfoButton.Checked = Not (CellsInfoButton.Checked)
		childform.CellsInfobool = CellsInfoButton.Checked


		childform.Invalidate()

	End Sub

	''' <summary>
	''' Tiles first, then zooms each child, so zoomextents fits the drawing to the window's new
	''' size. The loop leaves childform on the last child rather than the one active before.
	''' </summary>
	Private Sub TileVlMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileVlMenuItem.Click
		Dim child As Geometry

		Me.LayoutMdi(MdiLayout.TileVertical)
		For Each child In childForms
			childform = child
			childform.zoomextents()
		Next

	End Sub

	''' <summary>
	''' Runs surface detection on the current child, then reports the result, choosing the wording
	''' from the surface and opening counts. For example, 1 surface with 0 openings gives "One
	''' Surface Detected (No Openings)", 3 surfaces with 1 opening gives "3 Surfaces Detected (One
	''' Opening)", and 1 surface with 2 openings falls through to "1 Surfaces Detected (2
	''' Openings)".
	''' </summary>
	Private Sub CheckButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CheckButton.Click
		childform.DetectSurfaces()
		If childform.MyDataset.Surfaces.Count = 0 Then
			MsgBox("No Closed Surfaces Detected")
		ElseIf childform.MyDataset.Surfaces.Count = 1 And childform.OpeningsCount = 0 Then
			MsgBox("One Surface Detected (No Openings)")
		ElseIf childform.OpeningsCount = 0 Then
			MsgBox(childform.MyDataset.Surfaces.Count & " Surfaces Detected (No Openings)")
		ElseIf childform.OpeningsCount = 1 Then
			MsgBox(childform.MyDataset.Surfaces.Count & " Surfaces Detected (One Opening)")
		Else
			MsgBox(childform.MyDataset.Surfaces.Count & " Surfaces Detected (" & childform.OpeningsCount & " Openings)")
		End If

	End Sub

	''' <summary>
	''' Declared without a return type, so callers receive the child count as Object.
	''' </summary>
	Friend Function GetCount()
		Return childForms.Count
	End Function

	''' <summary>
	''' Same order as the vertical tiling: lay out, then zoom each child, leaving childform on the
	''' last child.
	''' </summary>
	Private Sub TileHorizontallyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileHorizontallyToolStripMenuItem.Click
		Dim child As Geometry
		Me.LayoutMdi(MdiLayout.TileHorizontal)
		For Each child In childForms
			childform = child
			childform.zoomextents()
		Next
	End Sub

	Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CascadeToolStripMenuItem.Click
		Dim child As Geometry
		Me.LayoutMdi(MdiLayout.Cascade)
		For Each child In childForms
			childform = child
			childform.zoomextents()
		Next
	End Sub

	''' <summary>
	''' Each child is minimized and then zoomed. As with the other layout handlers, childform ends
	''' on the last child.
	''' </summary>
	Private Sub MinimizeAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MinimizeAllToolStripMenuItem.Click
		Dim child As Geometry
		For Each child In childForms
			childform = child

			childform.WindowState = FormWindowState.Minimized

			childform.zoomextents()
		Next

	End Sub

	Private Sub MaxmizeAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MaxmizeAllToolStripMenuItem.Click
		Dim child As Geometry
		For Each child In childForms
			childform = child
			childform.WindowState = FormWindowState.Maximized
			childform.zoomextents()
		Next

	End Sub

	''' <summary>
	''' Opens each dropped file in its own new child window, then tiles all children vertically and
	''' zooms each one. GetFormats(True) also lists formats the data can be converted to, and
	''' "FileDrop" is the same string as DataFormats.FileDrop.
	''' </summary>
	Private Sub Parent_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
		Dim filenames As Collections.Generic.ICollection(Of String) = e.Data.GetFormats(True)

		If (filenames.Contains("FileDrop")) Then
			' GetData returns Object, and the assignment to a String array relies on implicit
			' conversion.
			Dim files As String() = e.Data.GetData("FileDrop", True)
			For Each file As String In files
				' OpenInput runs on whatever childform is after newfile, so the order of these two
				' calls matters for each file.
				newfile()
				childform.OpenInput(file)

			Next
			LayoutMdi(MdiLayout.TileVertical)
			For Each child As Geometry In childForms

				childform = child
				childform.zoomextents()
			Next
		End If
	End Sub

	''' <summary>
	''' Only file drops get a drop effect. Anything else keeps its incoming effect, and the drop is
	''' refused unless that allows it.
	''' </summary>
	Private Sub Parent_DragOver(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragOver
		If e.Data.GetDataPresent(DataFormats.FileDrop) Then
			e.Effect = DragDropEffects.All
		End If
	End Sub

	Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click, NewToolStripMenuItem.Click
		newfile()

	End Sub

	Private Sub ResultsButton_Click(ByVal sender As Object, ByVal e As EventArgs)

		childform.trysomeresults()
	End Sub


	Private Sub InsertAIPButton_Click(ByVal sender As Object, ByVal e As EventArgs)
		childform.InsertAIP()

	End Sub

	Private Sub IPSButton_Click(ByVal sender As Object, ByVal e As EventArgs)

	End Sub

	Private Sub MAxMinButton_Click(ByVal sender As Object, ByVal e As EventArgs)

		childform.DrawMaxMin()
	End Sub

	''' <summary>
	''' One handler serves the menu item, the toolbar button and a double-click on the case label.
	''' </summary>
	Private Sub ManagerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectCaseMenuItem.Click, CaseButton.Click, CaseStatusLabel.DoubleClick

		childform.selectcase()
	End Sub

	''' <summary>
	''' A new manager is created for each click and shown modally, so no state carries over between
	''' openings.
	''' </summary>
	Private Sub ManagerButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageMenuItem.Click, ManageButton.Click
		Dim resultmanager As New Results_Manager
		resultmanager.ShowDialog()
	End Sub

	Private Sub LegendButton_Click(ByVal sender As Object, ByVal e As EventArgs)
		AsmButton.Checked = Not (AsmButton.Checked)
		childform.Showlegend = AsmButton.Checked
		childform.Invalidate()
	End Sub

	''' <summary>
	''' Here the child flag is flipped first, then copied to both the button and the menu item. Both
	''' controls therefore always mirror the flag, whichever one was clicked.
	''' </summary>
	Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReactionButton.Click, ReactionsMenuItem.Click
		childform.Reactionsbool = Not (childform.Reactionsbool)
		ReactionButton.Checked = childform.Reactionsbool
		ReactionsMenuItem.Checked = childform.Reactionsbool
		childform.Invalidate()
	End Sub

	''' <summary>
	''' Same flag-first pattern, keeping the assembly button and menu item in step.
	''' </summary>
	Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AsmButton.Click, AsmMenuItem.Click
		childform.AsmInfobool = Not (childform.AsmInfobool)
		AsmButton.Checked = childform.AsmInfobool
		AsmMenuItem.Checked = childform.AsmInfobool
		childform.Invalidate()

	End Sub
	''' <summary>
	''' Shows the given case name, and the current child's envelope name beside it.
	''' </summary>
	Friend Sub loadcase(acase As String)
		Me.CaseStatusLabel.Text = acase
		' Any exception while reading the envelope name, for example when no envelope is set, is
		' swallowed. The envelope label then shows None.
		Try
			EnvStatusLabel.Text = childform.currentEnvelope.name
		Catch ex As Exception
			EnvStatusLabel.Text = "None"
		End Try
	End Sub

	Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
		ViewOptions.Show()
	End Sub



	Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
		' The dialog is reached through theparentform, and the chosen font is applied only to the
		' current child.
		If theparentform.FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			childform.myFont = theparentform.FontDialog1.Font
			childform.Invalidate()
		End If
	End Sub

	''' <summary>
	''' Both menu entries share this handler, and the second one copies the first one's Checked
	''' state. The toolbar's visibility is flipped on its own, so it matches the check marks only
	''' while they started out matched.
	''' </summary>
	Private Sub ToolStripMenuAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuAction.Click, ToolStripMenuItemAction.Click
		ToolStripMenuAction.Checked = Not (ToolStripMenuAction.Checked)
		ToolStripMenuItemAction.Checked = ToolStripMenuAction.Checked
		ActionTools.Visible = Not (ActionTools.Visible)

	End Sub

	Private Sub AssembliesButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AssembliesMenuItem.Click
		childform.Assemble()
	End Sub

	Private Sub ControlsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PLCTRLMenuItem.Click
		Dim plctrl As ProcessStartInfo

		' The helper program is expected in the application's own folder. Process.Start throws if
		' the file is not there.
		plctrl = New ProcessStartInfo(My.Application.Info.DirectoryPath + "\plctrlman.exe")
		Process.Start(plctrl)
	End Sub

	Private Sub BeamsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BeamsButton.Click, BeamsMenuItem.Click

		childform.BeamsResults()
	End Sub

	Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs)

	End Sub

	Private Sub actioneToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)

	End Sub

	''' <summary>
	''' Shown modally, so the main form waits until the paths window is closed.
	''' </summary>
	Private Sub PathsManButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PathsManagerToolStripMenuItem.Click
		PathForm.ShowDialog()
	End Sub

	''' <summary>
	''' Each hover handler points the form-wide HelpProvider at a topic ID and stores it in topicID.
	''' The last control hovered therefore decides which topic help opens. The file buttons use
	''' topic "1".
	''' </summary>
	Private Sub ImportButton_MouseHover(sender As Object, e As EventArgs) Handles ImportButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

		'set the HelpKeyword 
		HelpProvider1.SetHelpKeyword(Me, "1")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "1"
	End Sub

	Private Sub NewToolStripButton_MouseHover(sender As Object, e As EventArgs) Handles NewToolStripButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "1")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "1"
	End Sub

	Private Sub OpenToolStripButton_MouseHover(sender As Object, e As EventArgs) Handles OpenToolStripButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "1")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "1"
	End Sub

	Private Sub SaveToolStripButton_MouseHover(sender As Object, e As EventArgs) Handles SaveToolStripButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "1")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "1"
	End Sub


	Private Sub PrintToolStripButton_MouseHover(sender As Object, e As EventArgs) Handles PrintToolStripButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "1")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "1"
	End Sub

	Private Sub PrintPreviewButton2_MouseHover(sender As Object, e As EventArgs) Handles PrintPreviewButton2.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "1")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "1"
	End Sub

	''' <summary>
	''' The view and refresh buttons from here down use topic "21".
	''' </summary>
	Private Sub RefreshButton_MouseHover(sender As Object, e As EventArgs) Handles RefreshButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub ToolStripButton1_MouseHover(sender As Object, e As EventArgs) Handles ToolStripButton1.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub ToolStripButton3_MouseHover(sender As Object, e As EventArgs) Handles ToolStripButton3.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub


	''' <summary>
	''' This one is set on mouse down rather than on hover, so the topic changes only when the
	''' button is pressed.
	''' </summary>
	Private Sub ToolStripButton4_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton4.MouseDown
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"

	End Sub

	Private Sub GridButton_MouseHover(sender As Object, e As EventArgs) Handles GridButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub AxesButton_MouseHover(sender As Object, e As EventArgs) Handles AxesButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub NodesButton_MouseHover(sender As Object, e As EventArgs) Handles NodesButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub PointsButton_MouseHover(sender As Object, e As EventArgs) Handles PointsButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub ElementsButton_MouseHover(sender As Object, e As EventArgs) Handles ElementsButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub ColumnsButton_MouseHover(sender As Object, e As EventArgs) Handles ColumnsButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub CellsButton_MouseHover(sender As Object, e As EventArgs) Handles CellsButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub InternalPointsButton_MouseHover(sender As Object, e As EventArgs) Handles InternalPointsButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub AdditionalInternalPointsButton_MouseHover(sender As Object, e As EventArgs) Handles AdditionalInternalPointsButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"
	End Sub

	Private Sub NodesNosButton_MouseHover(sender As Object, e As EventArgs) Handles NodesNosButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"

	End Sub

	Private Sub PointsNosButton_MouseHover(sender As Object, e As EventArgs) Handles PointsNosButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"


	End Sub

	Private Sub ElementsNosButton_MouseHover(sender As Object, e As EventArgs) Handles ElementsNosButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"


	End Sub

	''' <summary>
	''' Last of the topic "21" handlers, for the additional-internal-point numbering button.
	''' </summary>
	Private Sub AddIntPtsNosButton_MouseHover(sender As Object, e As EventArgs) Handles AddIntPtsNosButton.MouseHover
		HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
		HelpProvider1.SetHelpKeyword(Me, "21")
		HelpProvider1.SetShowHelp(Me, True)
		topicID = "21"


	End Sub


End Class
