' Exports the designs picked in three list boxes (slab regions, beams and punching assemblies) in
' one of two ways. One way writes two line-per-value text files that share the base name picked in
' a save dialog. The other fills copies of Excel table templates through Office interop. Slab and
' beam lengths in the text files are scaled by the length ConvFactor of childform and divided by
' 304.8, the number of millimetres in a foot. Each Excel export unprotects the template sheet,
' writes rows from row 15 down and draws borders around the table. It then protects, saves and
' quits Excel, and kills any EXCEL process that was not running when the export button was
' pressed.
Imports Microsoft.Office.Interop.Excel

Public Class Export_to_revit

    ''' <summary>
    ''' Password passed to Unprotect before writing to each template sheet and to Protect again
    ''' after the table is formatted. It is the same for the beam, slab and punching templates.
    ''' </summary>
    Dim mypassword As String = "SHEET_PASSWORD_PLACEHOLDER"

    ''' <summary>
    ''' Closes the form without exporting anything.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Points the three binding sources at the slab regions, beams and punching assemblies held by
    ''' childform. The export handlers later cast the selected items of ListBox1, ListBox2 and
    ''' ListBox3 to these three types.
    ''' </summary>
    Private Sub Export_to_revit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.DesignSlabRegionListBindingSource.DataSource = childform.SmartSlabRegions
        Me.DesignBeamListBindingSource.DataSource = childform.SmartBeams
        Me.PunchingAssembliesBindingSource.DataSource = childform.PunchAsms

    End Sub

    ''' <summary>
    ''' Selects every item in ListBox1, the slab region list, so that all regions are exported.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim iNoOfItems As Integer = ListBox1.Items.Count
        For i As Integer = 0 To iNoOfItems - 1
            ListBox1.SetSelected(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Clears the selection in ListBox1, so that no slab region is exported until items are picked
    ''' again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim iNoOfItems As Integer = ListBox1.Items.Count
        For i As Integer = 0 To iNoOfItems - 1
            ListBox1.SetSelected(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Writes the text export. The slab file holds the selected regions of ListBox1 and the beam
    ''' file holds the materials and the selected beams of ListBox2. The form closes at the end even
    ''' when the dialog is cancelled.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim saverFile As New SaveFileDialog()
        If (saverFile.ShowDialog() = DialogResult.OK) Then
            'slabs
            Dim strSaveLocation As String = saverFile.FileName + ".SRFMT"
            Using writerSlab As New System.IO.StreamWriter(strSaveLocation)
            writerSlab.WriteLine(TextBox1.Text)

            ' First pass only counts slabs, because the count line must come before the slab
            ' records and a reader uses it to know how many records follow.
            Dim NoOfTotalSlabs As Integer = 0
            For Each item In ListBox1.SelectedItems
                Dim mySlabRegion As Results.DesignSlabRegion = item
                ' Regions with no design areas are skipped here and in the writing pass alike, so
                ' the count matches the number of records written.
                If mySlabRegion.myDesignAreas Is Nothing Then Continue For
                For Each designArea As Results.DesignSlabArea In mySlabRegion.myDesignAreas
                    NoOfTotalSlabs += designArea.myDesignSlabs.Count
                Next
            Next
            writerSlab.WriteLine(NoOfTotalSlabs)


            ' Track the largest cover values over every exported slab. They are written once,
            ' after all slab records, rather than per slab.
            Dim MaxCover As Double = 0
            Dim MaxCoverD As Double = 0
            For Each item In ListBox1.SelectedItems
                Dim mySlabRegion As Results.DesignSlabRegion = item
                If mySlabRegion.myDesignAreas Is Nothing Then Continue For
                For Each designArea As Results.DesignSlabArea In mySlabRegion.myDesignAreas
                    For Each Designslab As Results.DesignSlab In designArea.myDesignSlabs
                        If Designslab.Cover > MaxCover Then MaxCover = Designslab.Cover
                        If Designslab.CoverD > MaxCoverD Then MaxCoverD = Designslab.CoverD
                        ' Each corner is value × ConvFactor / 304.8. With ConvFactor 1, an X of
                        ' 3048 is written as 10.
                        writerSlab.WriteLine(Designslab.Point1.X * childform.childLength.ConvFactor / 304.8) 'x1
                        writerSlab.WriteLine(Designslab.Point1.Y * childform.childLength.ConvFactor / 304.8) 'y1
                        writerSlab.WriteLine(Designslab.Point2.X * childform.childLength.ConvFactor / 304.8) 'x2
                        writerSlab.WriteLine(Designslab.Point2.Y * childform.childLength.ConvFactor / 304.8) 'y2
                        writerSlab.WriteLine(Designslab.Point3.X * childform.childLength.ConvFactor / 304.8) 'x3
                        writerSlab.WriteLine(Designslab.Point3.Y * childform.childLength.ConvFactor / 304.8) 'y3
                        writerSlab.WriteLine(Designslab.Point4.X * childform.childLength.ConvFactor / 304.8) 'x4
                        writerSlab.WriteLine(Designslab.Point4.Y * childform.childLength.ConvFactor / 304.8) 'y4
                        'Main reinforcement
                        If Designslab.NoUserTopMajor > 0 Then
                            writerSlab.WriteLine(1) 'yes top
                            writerSlab.WriteLine(Designslab.PhiSteelTopMajor * childform.childLength.ConvFactor / 304.8) 'diameter
                            ' Spacing is taken as the reciprocal of the bar count and then scaled.
                            ' With 5 bars and ConvFactor 1, this gives 0.2 / 304.8.
                            writerSlab.WriteLine((1 / Designslab.NoUserTopMajor) * childform.childLength.ConvFactor / 304.8) 'spacing
                        Else
                            writerSlab.WriteLine(0) 'not top
                        End If
                        If Designslab.NoUserTopMinor > 0 Then
                            writerSlab.WriteLine(1) 'yes top
                            writerSlab.WriteLine(Designslab.PhiTopSteelMinor * childform.childLength.ConvFactor / 304.8) 'diameter
                            writerSlab.WriteLine((1 / Designslab.NoUserTopMinor) * childform.childLength.ConvFactor / 304.8) 'spacing
                        Else
                            writerSlab.WriteLine(0) 'not top
                        End If
                        If Designslab.NoUserBotMajor > 0 Then
                            writerSlab.WriteLine(1) 'yes bottom
                            writerSlab.WriteLine(Designslab.PhiBotSteelMajor * childform.childLength.ConvFactor / 304.8) 'diameter
                            writerSlab.WriteLine((1 / Designslab.NoUserBotMajor) * childform.childLength.ConvFactor / 304.8) 'spacing
                        Else
                            writerSlab.WriteLine(0) 'not bottom
                        End If
                        If Designslab.NoUserBotMinor > 0 Then
                            writerSlab.WriteLine(1) 'yes bottom
                            writerSlab.WriteLine(Designslab.PhiBotSteelMinor * childform.childLength.ConvFactor / 304.8) 'diameter
                            writerSlab.WriteLine((1 / Designslab.NoUserBotMinor) * childform.childLength.ConvFactor / 304.8) 'spacing
                        Else
                            writerSlab.WriteLine(0) 'not bottom
                        End If
                    Next
                Next
            Next
            ' These two trailing lines hold the largest Cover and CoverD found, in the same scaled
            ' units. They stay 0 when no slab was written.
            writerSlab.WriteLine(MaxCover * childform.childLength.ConvFactor / 304.8)
            writerSlab.WriteLine(MaxCoverD * childform.childLength.ConvFactor / 304.8)
            writerSlab.Close()
            End Using
            'beams
            Dim strSaveLocation2 As String = saverFile.FileName + ".BRFMT"
            Using writer As New System.IO.StreamWriter(strSaveLocation2)
            writer.WriteLine(TextBox1.Text)
            writer.WriteLine(childform.SmartMaterials.Count) 'no of concrete materials
            For Each matSmart In childform.SmartMaterials
                writer.WriteLine(matSmart.MatName) 'mat name
                ' Modulus is scaled by the force factor and divided by the squared length factor,
                ' then multiplied by 304.8², 9.81 and 0.3048. With both factors 1, an EConcrete of
                ' 1 is written as about 277,788.
                Dim modE As Double = matSmart.EConcrete
                modE *= childform.childForce.ConvFactor
                modE /= (childform.childLength.ConvFactor * childform.childLength.ConvFactor)
                modE = modE * 304.8 * 304.8
                modE = modE * 9.81 * 0.3048

                writer.WriteLine(modE) 'mod
                ' fcu goes through the same chain of factors as the modulus, so the two values
                ' always share units.
                Dim fcu As Double = matSmart.fcuConcrete
                fcu *= childform.childForce.ConvFactor
                fcu /= (childform.childLength.ConvFactor * childform.childLength.ConvFactor)
                fcu = fcu * 304.8 * 304.8
                fcu = fcu * 9.81 * 0.3048
                writer.WriteLine(fcu) 'cube f
            Next
            'write no of smartBeams
            Dim NoOfBeams As Integer = ListBox2.SelectedItems.Count
            writer.WriteLine(NoOfBeams)
            For Each singleSmartBeam As Results.DesignBeam In ListBox2.SelectedItems
                writer.WriteLine(singleSmartBeam.Name)
                ' Start point, end point, width and depth each use the ConvFactor / 304.8 scaling.
                writer.WriteLine(singleSmartBeam.BeamStartPtX * childform.childLength.ConvFactor / 304.8)
                writer.WriteLine(singleSmartBeam.BeamStartPtY * childform.childLength.ConvFactor / 304.8)
                writer.WriteLine(singleSmartBeam.BeamEndPtX * childform.childLength.ConvFactor / 304.8)
                writer.WriteLine(singleSmartBeam.BeamEndPtY * childform.childLength.ConvFactor / 304.8)
                writer.WriteLine(singleSmartBeam.Widgth * childform.childLength.ConvFactor / 304.8)
                writer.WriteLine(singleSmartBeam.Depth * childform.childLength.ConvFactor / 304.8)
                Try
                    ' The material is read from the first design region. When that read throws,
                    ' for example because the beam has no regions, the first material in childform
                    ' is written instead.
                    writer.WriteLine(singleSmartBeam.DesignRegions.Item(0).Material.MatName) 'write material name
                Catch ex As Exception
                    writer.WriteLine(childform.SmartMaterials.Item(0).MatName)
                End Try

                ' Each list below is written as a count line followed by that many fixed size
                ' records. Breaks take 3 lines, layers 4, long bars 3 and stirrups 3. A region whose
                ' reinforcement details were never opened has no bar lists and writes counts of 0.
                writer.WriteLine(singleSmartBeam.Breaks.Count) 'beam breaks
                ' Each break writes three lines: name, X and Y.
                For Each singleBkreak In singleSmartBeam.Breaks
                    writer.WriteLine(singleBkreak.Name)
                    writer.WriteLine(singleBkreak.BreakPtX * childform.childLength.ConvFactor / 304.8)
                    writer.WriteLine(singleBkreak.BreakPtY * childform.childLength.ConvFactor / 304.8)
                Next

                ' Each region writes its name, four covers, start and end names and the section
                ' point. These are followed by its layer, long bar and stirrup lists.
                writer.WriteLine(singleSmartBeam.DesignRegions.Count) 'designregions
                For Each singleDesignRegion In singleSmartBeam.DesignRegions
                    writer.WriteLine(singleDesignRegion.Name)
                    writer.WriteLine(singleDesignRegion.Cover * childform.childLength.ConvFactor / 304.8)
                    writer.WriteLine(singleDesignRegion.CoverD * childform.childLength.ConvFactor / 304.8)
                    writer.WriteLine(singleDesignRegion.CoverLeft * childform.childLength.ConvFactor / 304.8)
                    writer.WriteLine(singleDesignRegion.CoverRight * childform.childLength.ConvFactor / 304.8)
                    writer.WriteLine(singleDesignRegion.StartName)
                    writer.WriteLine(singleDesignRegion.EndName)
                    ' The section point is only divided by 0.3048, without the length ConvFactor.
                    ' An X of 0.6096 is written as 2.
                    writer.WriteLine(singleDesignRegion.SectionPoint.X / 0.3048)
                    writer.WriteLine(singleDesignRegion.SectionPoint.Y / 0.3048)
                    ' Both the count and the loop fall back to the same empty list when
                    ' ReinforcementLayers is Nothing. The count line is then 0 and no records
                    ' follow.
                    writer.WriteLine(If(singleDesignRegion.ReinforcementLayers, New List(Of Results.ReinforcementLayer)).Count) 'layers
                    For Each myLayer In If(singleDesignRegion.ReinforcementLayers, New List(Of Results.ReinforcementLayer))
                        writer.WriteLine(myLayer.BarDiameter * childform.childLength.ConvFactor / 304.8)
                        writer.WriteLine(myLayer.NoOfBars)
                        ' The bottom-layer flag is written as 1 or 0 so the file holds only
                        ' numbers and text lines.
                        If myLayer.IsBottomLayer Then
                            writer.WriteLine(1)
                        Else
                            writer.WriteLine(0)
                        End If
                        writer.WriteLine(myLayer.depth * childform.childLength.ConvFactor / 304.8)
                    Next
                    ' Long bars use the same Nothing-to-empty fallback as the layers. Each bar
                    ' writes diameter, X and Y, all scaled.
                    writer.WriteLine(If(singleDesignRegion.LongBars, New List(Of Results.LongitudinalBar)).Count) ' longbars
                    For Each myLongBar In If(singleDesignRegion.LongBars, New List(Of Results.LongitudinalBar))
                        writer.WriteLine(myLongBar.BarDiameter * childform.childLength.ConvFactor / 304.8)
                        writer.WriteLine(myLongBar.Xbar * childform.childLength.ConvFactor / 304.8)
                        writer.WriteLine(myLongBar.Ybar * childform.childLength.ConvFactor / 304.8)
                    Next
                    ' Stirrups likewise write a count, then diameter, spacing and width per
                    ' stirrup.
                    writer.WriteLine(If(singleDesignRegion.Stirrups, New List(Of Results.Stirrup)).Count) ' stirrups
                    For Each mystirr In If(singleDesignRegion.Stirrups, New List(Of Results.Stirrup))
                        writer.WriteLine(mystirr.BarDiameter * childform.childLength.ConvFactor / 304.8)
                        writer.WriteLine(mystirr.BarSpacing * childform.childLength.ConvFactor / 304.8)
                        writer.WriteLine(mystirr.Width * childform.childLength.ConvFactor / 304.8)
                    Next
                Next
            Next
            writer.Close()
            End Using
        End If
        ' Runs whether or not the save dialog was confirmed, so cancelling also closes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selects every beam in ListBox2.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim iNoOfItems As Integer = ListBox2.Items.Count
        For i As Integer = 0 To iNoOfItems - 1
            ListBox2.SetSelected(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Clears the beam selection in ListBox2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim iNoOfItems As Integer = ListBox2.Items.Count
        For i As Integer = 0 To iNoOfItems - 1
            ListBox2.SetSelected(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Builds up to three Excel tables, picked by CheckBox1 (beams), CheckBox2 (slabs) and
    ''' CheckBox3 (punching assemblies). Each is made from a template beside the program. Each table
    ''' sits in its own Try whose Catch is empty, so a failure ends only that table silently and the
    ''' later ones are still attempted.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Snapshot of the Excel processes already running. After each table, any EXCEL process
        ' whose Id is not in this list is killed, so instances that were already open are left
        ' alone.
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")

        Dim saverFile As New SaveFileDialog()

        If (saverFile.ShowDialog() = DialogResult.OK) Then
            If Me.CheckBox1.Checked Then
                Try
                    Dim strSource As String = My.Application.Info.DirectoryPath
                    strSource += "\Beam table template.xlsx"
                    ' The template is copied over any file of the same name, so a repeated export
                    ' replaces the previous table.
                    System.IO.File.Copy(strSource, saverFile.FileName + "-Beams.xls", True)

                    Dim excel As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
                    Dim workbook As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Open(saverFile.FileName + "-Beams.xls")
                    excel.Visible = False
                    workbook.Activate()
                    Dim ws As Worksheet = workbook.ActiveSheet
                    ' The sheet must be unprotected before cells can be written or merged.
                    ws.Unprotect(mypassword)

                    ' Row 15 is the first data row. Rows above it are left as the template has
                    ' them.
                    Dim rowCounter As Integer = 15
                    Dim myCellRange As Microsoft.Office.Interop.Excel.Range
                    For Each mybeam As Results.DesignBeam In Me.ListBox2.SelectedItems
                        With ws.Cells(rowCounter, 1)
                            .value = mybeam.Name
                        End With
                        With ws.Cells(rowCounter, 2)
                            ' Width and depth are written as stored, without unit conversion. A
                            ' beam of 300 by 600 shows "300 X 600".
                            Dim myDim As String = mybeam.Widgth.ToString + " X " + mybeam.Depth.ToString
                            .value = myDim
                        End With
                        ' Name and size are merged down over one row per design region, and over
                        ' a single row when the beam has none.
                        Dim regionRows As Integer = Math.Max(1, mybeam.DesignRegions.Count)
                        ' Columns 1 and 2 are merged over regionRows rows. For 3 regions starting
                        ' at row 15, this spans rows 15 to 17.
                        myCellRange = ws.Range(ws.Cells(rowCounter, 1), ws.Cells(rowCounter + regionRows - 1, 1))
                        myCellRange.Merge()
                        myCellRange.HorizontalAlignment = 3 'center
                        myCellRange.VerticalAlignment = 2 'center
                        myCellRange = ws.Range(ws.Cells(rowCounter, 2), ws.Cells(rowCounter + regionRows - 1, 2))
                        myCellRange.Merge()
                        myCellRange.HorizontalAlignment = 3 'center
                        myCellRange.VerticalAlignment = 2 'center

                        'now write design region data
                        For Each myregion In mybeam.DesignRegions
                            With ws.Cells(rowCounter, 3)
                                .value = myregion.Name
                            End With
                            Dim topReinf As String = "Top ("
                            Dim botReinf As String = "Bot ("

                            ' When ReinforcementLayers is Nothing, the For Each throws and the
                            ' catch leaves the strings as "Top (" and "Bot (". The cell then reads
                            ' "Top ()" over "Bot ()".
                            Try
                                For Each mylayer In myregion.ReinforcementLayers
                                    If mylayer.IsBottomLayer Then
                                        botReinf &= mylayer.NoOfBars & " Φ " & mylayer.BarDiameter
                                    Else
                                        topReinf &= mylayer.NoOfBars & " Φ " & mylayer.BarDiameter
                                    End If
                                Next
                            Catch ex As Exception

                            End Try

                            topReinf += ")"
                            botReinf += ")"
                            With ws.Cells(rowCounter, 4)
                                ' Chr(10) starts a new line inside the cell. It shows because
                                ' WrapText is set on the whole table afterwards. A bottom layer of
                                ' 4 bars of 16 gives a second line of "Bot (4 Φ 16)".
                                .value = topReinf + (Chr(10) + botReinf)
                            End With

                            Dim StirrupString As String = ""
                            Try
                                For Each mystirr In myregion.Stirrups
                                    ' Each stirrup adds one line. A stirrup with 2 legs, diameter
                                    ' 10 and spacing 150 gives "2L  Φ 10 @ 150".
                                    StirrupString &= mystirr.NoOfLegs & "L " & " Φ " & mystirr.BarDiameter & " @ " & mystirr.BarSpacing & (Chr(10))
                                Next
                            Catch ex As Exception

                            End Try
                            With ws.Cells(rowCounter, 5)
                                .value = StirrupString
                            End With

                            Dim LongBarsString As String = ""
                            Try
                                For Each myLongbar In myregion.LongBars
                                    ' Each long bar adds one line with its diameter and X,Y
                                    ' position, for example " Φ 12 @ (50,40)".
                                    LongBarsString &= " Φ " & myLongbar.BarDiameter & " @ (" & myLongbar.Xbar & "," & myLongbar.Ybar & ")" & (Chr(10))
                                Next
                            Catch ex As Exception

                            End Try

                            With ws.Cells(rowCounter, 6)
                                .value = LongBarsString + Chr(10)
                            End With

                            'increase rowcounter
                            rowCounter += 1
                        Next
                        ' A beam without regions still uses the one row reserved for its merged
                        ' name and size cells.
                        If mybeam.DesignRegions.Count = 0 Then rowCounter += 1

                    Next

                    'pretify table
                    Dim myFinalCellRange As Microsoft.Office.Interop.Excel.Range
                    ' The table spans from row 15 to the last row written and across the six beam
                    ' columns.
                    myFinalCellRange = ws.Range(ws.Cells(15, 1), ws.Cells(rowCounter - 1, 6))
                    myFinalCellRange.WrapText = True
                    ' Weight 2 is the xlThin value, so inner and outer borders are drawn with the
                    ' same thin line.
                    With myFinalCellRange.Borders
                        .Weight = 2
                    End With
                    With myFinalCellRange
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                    End With
                    ' Protection is restored before saving so the saved file keeps a locked sheet.
                    ws.Protect(mypassword)

                    ' Save writes to the copied file. The workbooks are then closed and Excel quit
                    ' before the COM object is released.
                    workbook.Save()
                    excel.Workbooks.Close()
                    excel.Application.Workbooks.Close()
                    excel.Quit()

                    ' Only the application object is released. Any Excel process still left is
                    ' then ended by the process loop below.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(excel)
                    ws = Nothing
                    workbook = Nothing
                    excel = Nothing

                    ' Kills every EXCEL process that was not in the snapshot taken at the start of
                    ' this handler.
                    For Each myProcess As Process In Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = myProcess.Id) Then myProcess.Kill()
                    Next

                Catch ex As Exception

                End Try
            End If

            ' The slab table lists, for each region, its design areas and then one row per slab
            ' across eight columns.
            If Me.CheckBox2.Checked Then
                Try
                    Dim strSource As String = My.Application.Info.DirectoryPath
                    strSource += "\Slab table template.xlsx"
                    System.IO.File.Copy(strSource, saverFile.FileName + "-Slabs.xls", True)

                    Dim excel As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
                    Dim workbook As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Open(saverFile.FileName + "-Slabs.xls")
                    excel.Visible = False
                    workbook.Activate()
                    Dim ws As Worksheet = workbook.ActiveSheet
                    ws.Unprotect(mypassword)

                    Dim rowCounter As Integer = 15
                    Dim myCellRange As Microsoft.Office.Interop.Excel.Range
                    For Each myslabregion As Results.DesignSlabRegion In Me.ListBox1.SelectedItems
                        ' Regions without design areas write nothing and take no rows.
                        If myslabregion.myDesignAreas Is Nothing Then Continue For
                        With ws.Cells(rowCounter, 1)
                            .value = myslabregion.Name
                        End With
                        ' The region name cell is merged over as many rows as the region has
                        ' slabs, summed over its areas.
                        Dim RowsForThisRegion As Integer = 0
                        'count slabs
                        For Each mydesignRegion As Results.DesignSlabArea In myslabregion.myDesignAreas
                            RowsForThisRegion += mydesignRegion.myDesignSlabs.Count
                        Next

                        ' With 2 areas of 3 and 2 slabs starting at row 15, column 1 is merged
                        ' over rows 15 to 19.
                        myCellRange = ws.Range(ws.Cells(rowCounter, 1), ws.Cells(rowCounter + RowsForThisRegion - 1, 1))
                        myCellRange.Merge()
                        myCellRange.HorizontalAlignment = 3 'center
                        myCellRange.VerticalAlignment = 2 'center

                        'now write design region data
                        For Each mydesignRegion As Results.DesignSlabArea In myslabregion.myDesignAreas

                            With ws.Cells(rowCounter, 2)
                                .value = mydesignRegion.Name
                            End With

                            ' Area name and result-type cells are merged over the rows of that
                            ' area's slabs only.
                            myCellRange = ws.Range(ws.Cells(rowCounter, 2), ws.Cells(rowCounter + mydesignRegion.myDesignSlabs.Count - 1, 2))
                            myCellRange.Merge()
                            myCellRange.HorizontalAlignment = 3 'center
                            myCellRange.VerticalAlignment = 2 'center


                            ' Turns the area's ResultMajor into the text shown in column 3.
                            Dim myLoad As String
                            Select Case mydesignRegion.ResultMajor
                                Case Results.SmartPoint.AResult.Mxx
                                    myLoad = "Mxx"
                                Case Results.SmartPoint.AResult.Mxy
                                    myLoad = "Mxy"
                                Case Results.SmartPoint.AResult.Myy
                                    myLoad = "Myy"
                                Case Results.SmartPoint.AResult.Mii
                                    myLoad = "Mii"
                                Case Results.SmartPoint.AResult.Mij
                                    myLoad = "Mij"
                                Case Results.SmartPoint.AResult.Mjj
                                    myLoad = "Mjj"
                                Case Results.SmartPoint.AResult.Mxxdes
                                    myLoad = "Mxxdes"
                                Case Results.SmartPoint.AResult.Myydes
                                    myLoad = "Myydes"
                                Case Results.SmartPoint.AResult.Miides
                                    myLoad = "Miides"
                                Case Results.SmartPoint.AResult.Mjjdes
                                    myLoad = "Mjjdes"
                            End Select

                            With ws.Cells(rowCounter, 3)
                                .value = myLoad
                            End With
                            myCellRange = ws.Range(ws.Cells(rowCounter, 3), ws.Cells(rowCounter + mydesignRegion.myDesignSlabs.Count - 1, 3))
                            myCellRange.Merge()
                            myCellRange.HorizontalAlignment = 3 'center
                            myCellRange.VerticalAlignment = 2 'center

                            'now write slab data
                            For Each myslab In mydesignRegion.myDesignSlabs
                                With ws.Cells(rowCounter, 4)
                                    .value = myslab.Name
                                End With
                                With ws.Cells(rowCounter, 5)
                                    ' Columns 5 to 8 hold count Φ diameter for top major, bottom
                                    ' major, top minor and bottom minor, for example "5 Φ 12".
                                    .value = CStr(myslab.NoUserTopMajor) + " Φ " + CStr(myslab.PhiSteelTopMajor)
                                End With
                                With ws.Cells(rowCounter, 6)
                                    .value = CStr(myslab.NoUserBotMajor) + " Φ " + CStr(myslab.PhiBotSteelMajor)
                                End With
                                With ws.Cells(rowCounter, 7)
                                    .value = CStr(myslab.NoUserTopMinor) + " Φ " + CStr(myslab.PhiTopSteelMinor)
                                End With
                                With ws.Cells(rowCounter, 8)
                                    .value = CStr(myslab.NoUserBotMinor) + " Φ " + CStr(myslab.PhiBotSteelMinor)
                                End With
                                ' One row per slab. This counter both places the next slab and
                                ' sets the end of the bordered range.
                                rowCounter += 1
                            Next

                        Next

                    Next

                    'pretify table
                    Dim myFinalCellRange As Microsoft.Office.Interop.Excel.Range
                    ' The slab table spans eight columns from row 15 to the last slab row.
                    myFinalCellRange = ws.Range(ws.Cells(15, 1), ws.Cells(rowCounter - 1, 8))
                    myFinalCellRange.WrapText = True
                    With myFinalCellRange.Borders
                        .Weight = 2
                    End With
                    With myFinalCellRange
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                    End With
                    ws.Protect(mypassword)

                    workbook.Save()
                    excel.Workbooks.Close()
                    excel.Application.Workbooks.Close()
                    excel.Quit()

                    System.Runtime.InteropServices.Marshal.ReleaseComObject(excel)
                    ws = Nothing
                    workbook = Nothing
                    excel = Nothing

                    For Each myProcess As Process In Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = myProcess.Id) Then myProcess.Kill()
                    Next

                Catch ex As Exception

                End Try
            End If

            'export punching assemblies
            If Me.CheckBox3.Checked Then
                Try
                    Dim strSource As String = My.Application.Info.DirectoryPath
                    strSource += "\Punch asms table template.xlsx"
                    System.IO.File.Copy(strSource, saverFile.FileName + "-Punch asms.xls", True)

                    Dim excel As Microsoft.Office.Interop.Excel.Application = New Microsoft.Office.Interop.Excel.ApplicationClass
                    Dim workbook As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Open(saverFile.FileName + "-Punch asms.xls")
                    excel.Visible = False
                    workbook.Activate()
                    Dim ws As Worksheet = workbook.ActiveSheet
                    ws.Unprotect(mypassword)

                    Dim rowCounter As Integer = 15

                    For Each PunchAsmi As Results.PunchingAssembly In Me.ListBox3.SelectedItems
                        With ws.Cells(rowCounter, 1)
                            .value = PunchAsmi.Name
                        End With
                        With ws.Cells(rowCounter, 2)
                            ' Column 2 shows "Support" when IsSupport is True and "Load"
                            ' otherwise.
                            If Not PunchAsmi.IsSupport Then
                                .value = "Load"
                            ElseIf PunchAsmi.IsSupport = True Then
                                .value = "Support"
                            End If
                        End With
                        With ws.Cells(rowCounter, 3)
                            ' Columns 3 to 15 copy the assembly values and messages as stored,
                            ' without unit conversion.
                            .value = PunchAsmi.a
                        End With
                        With ws.Cells(rowCounter, 4)
                            .value = PunchAsmi.b
                        End With
                        With ws.Cells(rowCounter, 5)
                            .value = PunchAsmi.Beta
                        End With
                        With ws.Cells(rowCounter, 6)
                            .value = PunchAsmi.Bo
                        End With
                        With ws.Cells(rowCounter, 7)
                            .value = PunchAsmi.B1
                        End With
                        With ws.Cells(rowCounter, 8)
                            .value = PunchAsmi.B2
                        End With
                        With ws.Cells(rowCounter, 9)
                            .value = PunchAsmi.D
                        End With
                        With ws.Cells(rowCounter, 10)
                            .value = PunchAsmi.Alpha
                        End With
                        With ws.Cells(rowCounter, 11)
                            .value = PunchAsmi.Qallowable
                        End With
                        With ws.Cells(rowCounter, 12)
                            .value = PunchAsmi.QcriticalBE
                        End With
                        With ws.Cells(rowCounter, 13)
                            .value = PunchAsmi.SafeMessage2
                        End With
                        With ws.Cells(rowCounter, 14)
                            .value = PunchAsmi.Qcritical
                        End With
                        With ws.Cells(rowCounter, 15)
                            .value = PunchAsmi.SafeMessage
                        End With
                        ' Each assembly takes exactly one row, so the last row is 14 plus the
                        ' number selected.
                        rowCounter += 1
                    Next
                    'pretify table
                    Dim myFinalCellRange As Microsoft.Office.Interop.Excel.Range
                    ' The bordered range covers all fifteen punching columns from row 15.
                    myFinalCellRange = ws.Range(ws.Cells(15, 1), ws.Cells(rowCounter - 1, 15))
                    myFinalCellRange.WrapText = True
                    With myFinalCellRange.Borders
                        .Weight = 2
                    End With
                    With myFinalCellRange
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                        .Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight).Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
                    End With
                    ws.Protect(mypassword)

                    workbook.Save()
                    excel.Workbooks.Close()
                    excel.Application.Workbooks.Close()
                    excel.Quit()

                    System.Runtime.InteropServices.Marshal.ReleaseComObject(excel)
                    ws = Nothing
                    workbook = Nothing
                    excel = Nothing

                    For Each myProcess As Process In Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = myProcess.Id) Then myProcess.Kill()
                    Next

                Catch ex As Exception

                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Selects every punching assembly in ListBox3.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim iNoOfItems As Integer = ListBox3.Items.Count
        For i As Integer = 0 To iNoOfItems - 1
            ListBox3.SetSelected(i, True)
        Next
    End Sub

    ''' <summary>
    ''' Clears the punching assembly selection in ListBox3.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim iNoOfItems As Integer = ListBox3.Items.Count
        For i As Integer = 0 To iNoOfItems - 1
            ListBox3.SetSelected(i, False)
        Next
    End Sub
End Class
