' Lets the user pick load cases and export one kind of analysis result to a text file: strip or
' contour points, column reactions, one assembly, all assemblies, or beam end results. Each
' constructor stores its source object and sets at most one of the Exporting flags. On load, every
' case of the child form starts in the "not to export" list, and the add and remove buttons move
' cases between the two bound lists. On Export, the flags choose the table to build, with the
' point table used when no flag is set. Results are looked up by each case's position in the child
' form's Cases list, and the finished text is written to the chosen file in one go.
Imports System.Windows.Forms

Public Class ExportResultsDialog
    ''' <summary>
    ''' Set only by the strip and contour constructors. It is read only by the point branch of
    ''' ExportButton_Click, which runs when none of the Exporting flags is set.
    ''' </summary>
    Private myPoints As List(Of Results.SmartPoint)
    ''' <summary>
    ''' Cases the user has selected for export. The list starts empty, and a case sits in this list
    ''' or in CasesnottoExport, never in both, because the add and remove buttons move one case
    ''' across at a time.
    ''' </summary>
    Private CasestoExport As New Results.LoadCasesList
    ''' <summary>
    ''' Filled on load with every case of the child form, then drained by addButton_Click as the
    ''' user picks cases.
    ''' </summary>
    Private CasesnottoExport As New Results.LoadCasesList
    Private filename As String
    ''' <summary>
    ''' ExportButton_Click tests these flags in the order columns, assembly, all assemblies, beams.
    ''' Each constructor sets at most one of them, and leaving all four False selects the point
    ''' export.
    ''' </summary>
    Private ExportingColumns As Boolean = False
    Private ExportingAssembly As Boolean = False
    Private ExportingAllAssemblies As Boolean = False
    Private ExportingBeams As Boolean = False
    Private mycolumns As List(Of Results.SmartColumn)
    Private myAssembly As Results.ResultsAssembly
    Private myAssemblies As Results.ResultsAssemblies
    Private myBeamsplot As Results.BeamsPlot


    ''' <summary>
    ''' Strip and contour share the point export path and differ only in the window title. The strip
    ''' ID becomes the default export file name.
    ''' </summary>
    Public Sub New(astrip As Results.Strip)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myPoints = astrip.Points
        IDTextBox.Text = astrip.ID
    End Sub

    ''' <summary>
    ''' Same as the strip constructor, but the title becomes "Export Contour" and the contour's ID
    ''' seeds the file name.
    ''' </summary>
    Public Sub New(acontour As Results.Contour)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Text = "Export Contour"
        myPoints = acontour.Points
        IDTextBox.Text = acontour.ID
    End Sub

    ''' <summary>
    ''' The text "Columns" shown in IDTextBox is used as the default file name when exporting.
    ''' </summary>
    Public Sub New(columns As List(Of Results.SmartColumn))
        ' This call is required by the designer.
        InitializeComponent()
        Text = "Export Columns reactions"
        ExportingColumns = True
        mycolumns = columns
        IDTextBox.Text = "Columns"
    End Sub

    ''' <summary>
    ''' The assembly's ID seeds the file name, and the assembly object itself is later switched
    ''' through each exported case.
    ''' </summary>
    Public Sub New(anAssembly As Results.ResultsAssembly)
        ' This call is required by the designer.
        InitializeComponent()
        Text = "Export Assembly Results"
        ExportingAssembly = True
        myAssembly = anAssembly
        IDTextBox.Text = anAssembly.ID
    End Sub

    ''' <summary>
    ''' "All" becomes the default file name. The rows of this export come from every assembly in the
    ''' collection.
    ''' </summary>
    Public Sub New(allAssemblies As Results.ResultsAssemblies)
        ' This call is required by the designer.
        InitializeComponent()
        Text = "Export All Assemblies Results"
        ExportingAllAssemblies = True
        myAssemblies = allAssemblies
        IDTextBox.Text = "All"
    End Sub

    ''' <summary>
    ''' The beams plot supplies both the elements and the node list used to number the beam ends.
    ''' </summary>
    Public Sub New(abeamsPlot As Results.BeamsPlot)
        ' This call is required by the designer.
        InitializeComponent()
        Text = "Export Beams Results"
        ExportingBeams = True
        IDTextBox.Text = "Beams"
        myBeamsplot = abeamsPlot
    End Sub

    ''' <summary>
    ''' Only closes the dialog with OK. Exporting happens only in ExportButton_Click, not here.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every load case of the current child form into the unselected list. Because
    ''' CasestoExport starts empty, exporting before any case is added writes just the header row.
    ''' The first binding source shows the unselected cases and the second shows the selected ones,
    ''' and the add and remove buttons read Current from these.
    ''' </summary>
    Private Sub ExportResultsDialog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        For Each case1 As Results.LoadCase In MultipleFormsAccess.childform.Cases
            CasesnottoExport.Add(case1)
        Next
        LoadCasesListBindingSource.DataSource = CasesnottoExport
        LoadCasesListBindingSource1.DataSource = CasestoExport
    End Sub

    ''' <summary>
    ''' Does nothing if the save dialog is cancelled. Otherwise it builds the whole file as a single
    ''' string and writes it out.
    ''' </summary>
    Private Sub ExportButton_Click(sender As System.Object, e As System.EventArgs) Handles ExportButton.Click
        ExportFileDialog.FileName = IDTextBox.Text
        If ExportFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            filename = ExportFileDialog.FileName
            ' Every field is padded to 50 characters and followed by a tab, and the last field of
            ' a row ends with a newline instead. For example, "Mx" becomes "Mx" plus 48 spaces and
            ' a tab. PadRight never truncates, so a value longer than 50 characters widens its own
            ' cell.
            Dim textline As String = ""
            If ExportingColumns = True Then
                textline += "Loadcase".PadRight(50) + vbTab
                textline += "Column ID".PadRight(50) + vbTab
                textline += "Center X".PadRight(50) + vbTab
                textline += "Center Y".PadRight(50) + vbTab
                textline += "Mx".PadRight(50) + vbTab
                textline += "My".PadRight(50) + vbTab
                textline += "Fz".PadRight(50) + vbNewLine
                ' Rows are grouped by load case, then by column, following the order in which
                ' cases were added to CasestoExport.
                For Each loadcase In CasestoExport
                    For Each column In mycolumns
                        textline += loadcase.Name.PadRight(50) + vbTab
                        ' The column ID is the column's 1-based position in mycolumns. IndexOf
                        ' returns the first match, so a column listed twice gets the same ID both
                        ' times.
                        textline += (mycolumns.IndexOf(column) + 1).ToString.PadRight(50) + vbTab
                        textline += (column.CG.x).ToString.PadRight(50) + vbTab
                        textline += (column.CG.y).ToString.PadRight(50) + vbTab
                        ' The result arrays are indexed by the case's position in the child form's
                        ' Cases list, not in CasestoExport, so the order in which the user added
                        ' cases does not change which value is read.
                        textline += (column.Mx(MultipleFormsAccess.childform.Cases.IndexOf(loadcase))).ToString.PadRight(50) + vbTab
                        textline += (column.My(MultipleFormsAccess.childform.Cases.IndexOf(loadcase))).ToString.PadRight(50) + vbTab
                        textline += (column.Fz(MultipleFormsAccess.childform.Cases.IndexOf(loadcase))).ToString.PadRight(50) + vbNewLine
                    Next
                Next
            ElseIf ExportingAssembly = True Then
                textline += "Loadcase".PadRight(50) + vbTab
                textline += "Assembly ID".PadRight(50) + vbTab
                textline += "Area".PadRight(50) + vbTab
                textline += "Center X".PadRight(50) + vbTab
                textline += "Center Y".PadRight(50) + vbTab
                textline += "Ix".PadRight(50) + vbTab
                textline += "Ixy".PadRight(50) + vbTab
                textline += "Iy".PadRight(50) + vbTab
                textline += "Mx".PadRight(50) + vbTab
                textline += "My".PadRight(50) + vbTab
                textline += "Fz".PadRight(50) + vbTab
                textline += "theta".PadRight(50) + vbTab
                textline += "IxL".PadRight(50) + vbTab
                textline += "IxyL".PadRight(50) + vbTab
                textline += "IyL".PadRight(50) + vbTab
                textline += "MxL".PadRight(50) + vbTab
                textline += "MyL".PadRight(50) + vbTab
                textline += "FzL".PadRight(50) + vbNewLine
                For Each loadcase In CasestoExport
                    ' Currentcase is set before the properties below are read for this row. After
                    ' the loop, the assembly is left on the last exported case.
                    myAssembly.Currentcase = loadcase
                    textline += loadcase.Name.PadRight(50) + vbTab
                    textline += myAssembly.ID.ToString.PadRight(50) + vbTab
                    textline += myAssembly.Area.ToString.PadRight(50) + vbTab
                    textline += myAssembly.CG.X.ToString.PadRight(50) + vbTab
                    textline += myAssembly.CG.Y.ToString.PadRight(50) + vbTab
                    textline += myAssembly.InertiaX.ToString.PadRight(50) + vbTab
                    textline += myAssembly.InertiaXY.ToString.PadRight(50) + vbTab
                    textline += myAssembly.InertiaY.ToString.PadRight(50) + vbTab
                    textline += myAssembly.Mx.ToString.PadRight(50) + vbTab
                    textline += myAssembly.My.ToString.PadRight(50) + vbTab
                    textline += myAssembly.Fz.ToString.PadRight(50) + vbTab
                    textline += myAssembly.Theta.ToString.PadRight(50) + vbTab
                    textline += myAssembly.InertiaXL.ToString.PadRight(50) + vbTab
                    textline += myAssembly.InertiaXYL.ToString.PadRight(50) + vbTab
                    textline += myAssembly.InertiaYL.ToString.PadRight(50) + vbTab
                    textline += myAssembly.MxL.ToString.PadRight(50) + vbTab
                    textline += myAssembly.MyL.ToString.PadRight(50) + vbTab
                    textline += myAssembly.Fz.ToString.PadRight(50) + vbNewLine
                Next
            ElseIf ExportingAllAssemblies = True Then
                textline += "Loadcase".PadRight(50) + vbTab
                textline += "Assembly ID".PadRight(50) + vbTab
                textline += "Area".PadRight(50) + vbTab
                textline += "Center X".PadRight(50) + vbTab
                textline += "Center Y".PadRight(50) + vbTab
                textline += "Ix".PadRight(50) + vbTab
                textline += "Ixy".PadRight(50) + vbTab
                textline += "Iy".PadRight(50) + vbTab
                textline += "Mx".PadRight(50) + vbTab
                textline += "My".PadRight(50) + vbTab
                textline += "Fz".PadRight(50) + vbTab
                textline += "theta".PadRight(50) + vbTab
                textline += "IxL".PadRight(50) + vbTab
                textline += "IxyL".PadRight(50) + vbTab
                textline += "IyL".PadRight(50) + vbTab
                textline += "MxL".PadRight(50) + vbTab
                textline += "MyL".PadRight(50) + vbTab
                textline += "FzL".PadRight(50) + vbNewLine
                ' Unlike the column and beam exports, rows here are grouped by assembly first and
                ' then by case. Each assembly is left with its Currentcase set to the last
                ' selected case.
                For Each assembly In myAssemblies
                    For Each loadcase In CasestoExport
                        assembly.Currentcase = loadcase
                        textline += loadcase.Name.PadRight(50) + vbTab
                        textline += assembly.ID.ToString.PadRight(50) + vbTab
                        textline += assembly.Area.ToString.PadRight(50) + vbTab
                        textline += assembly.CG.X.ToString.PadRight(50) + vbTab
                        textline += assembly.CG.Y.ToString.PadRight(50) + vbTab
                        textline += assembly.InertiaX.ToString.PadRight(50) + vbTab
                        textline += assembly.InertiaXY.ToString.PadRight(50) + vbTab
                        textline += assembly.InertiaY.ToString.PadRight(50) + vbTab
                        textline += assembly.Mx.ToString.PadRight(50) + vbTab
                        textline += assembly.My.ToString.PadRight(50) + vbTab
                        textline += assembly.Fz.ToString.PadRight(50) + vbTab
                        textline += assembly.Theta.ToString.PadRight(50) + vbTab
                        textline += assembly.InertiaXL.ToString.PadRight(50) + vbTab
                        textline += assembly.InertiaXYL.ToString.PadRight(50) + vbTab
                        textline += assembly.InertiaYL.ToString.PadRight(50) + vbTab
                        textline += assembly.MxL.ToString.PadRight(50) + vbTab
                        textline += assembly.MyL.ToString.PadRight(50) + vbTab
                        textline += assembly.Fz.ToString.PadRight(50) + vbNewLine
                    Next
                Next
            ElseIf ExportingBeams = True Then
                textline += "Loadcase".PadRight(50) + vbTab
                textline += "Beam ID".PadRight(50) + vbTab
                textline += "From node".PadRight(50) + vbTab
                textline += "UbL".PadRight(50) + vbTab
                textline += "UtL".PadRight(50) + vbTab
                textline += "UzL".PadRight(50) + vbTab
                textline += "MbL".PadRight(50) + vbTab
                textline += "MtL".PadRight(50) + vbTab
                textline += "FzL".PadRight(50) + vbTab
                textline += "To node".PadRight(50) + vbTab
                textline += "UbL".PadRight(50) + vbTab
                textline += "UtL".PadRight(50) + vbTab
                textline += "UzL".PadRight(50) + vbTab
                textline += "MbL".PadRight(50) + vbTab
                textline += "MtL".PadRight(50) + vbTab
                textline += "FzL".PadRight(50) + vbNewLine

                For Each loadcase In CasestoExport
                    ' The case index is worked out once per case and reused for every beam's
                    ' FromResult and ToResult lookups.
                    Dim index As Integer = MultipleFormsAccess.childform.Cases.IndexOf(loadcase)
                    For Each beam In myBeamsplot.Elements
                        textline += loadcase.Name.ToString.PadRight(50) + vbTab
                        ' Beam and node IDs are 1-based positions in the plot's lists. A node
                        ' missing from Nodes would give IndexOf = -1 and print as 0.
                        textline += (myBeamsplot.Elements.IndexOf(beam) + 1).ToString.PadRight(50) + vbTab
                        textline += (myBeamsplot.Nodes.IndexOf(beam.FromNode) + 1).ToString.PadRight(50) + vbTab
                        ' The first index 0 to 5 of FromResult feeds the six columns UbL, UtL,
                        ' UzL, MbL, MtL, FzL after "From node", in that order.
                        textline += beam.FromResult(0, index).ToString.PadRight(50) + vbTab
                        textline += beam.FromResult(1, index).ToString.PadRight(50) + vbTab
                        textline += beam.FromResult(2, index).ToString.PadRight(50) + vbTab
                        textline += beam.FromResult(3, index).ToString.PadRight(50) + vbTab
                        textline += beam.FromResult(4, index).ToString.PadRight(50) + vbTab
                        textline += beam.FromResult(5, index).ToString.PadRight(50) + vbTab
                        textline += (myBeamsplot.Nodes.IndexOf(beam.ToNode) + 1).ToString.PadRight(50) + vbTab
                        ' The to-node block uses the same 0 to 5 order. The first three values are
                        ' written as stored.
                        textline += beam.ToResult(0, index).ToString.PadRight(50) + vbTab
                        textline += beam.ToResult(1, index).ToString.PadRight(50) + vbTab
                        textline += beam.ToResult(2, index).ToString.PadRight(50) + vbTab
                        ' The last three to-node values, MbL, MtL and FzL, are written with their
                        ' sign reversed. For example, a stored 12.5 appears as -12.5.
                        textline += (-beam.ToResult(3, index)).ToString.PadRight(50) & vbTab
                        textline += (-beam.ToResult(4, index)).ToString.PadRight(50) & vbTab
                        textline += (-beam.ToResult(5, index)).ToString.PadRight(50) & vbNewLine
                    Next

                Next

            Else
                textline += "Loadcase".PadRight(50) + vbTab
                textline += "X".PadRight(50) + vbTab
                textline += "Y".PadRight(50) + vbTab
                textline += "Rx".PadRight(50) + vbTab
                textline += "Ry".PadRight(50) + vbTab
                textline += "Uz".PadRight(50) + vbTab
                textline += "Mxx".PadRight(50) + vbTab
                textline += "Mxy".PadRight(50) + vbTab
                textline += "Myy".PadRight(50) + vbTab
                textline += "Mii".PadRight(50) + vbTab
                textline += "Mij".PadRight(50) + vbTab
                textline += "Mjj".PadRight(50) + vbTab
                textline += "Qx".PadRight(50) + vbTab
                textline += "Qy".PadRight(50) + vbTab
                textline += "Mxxdes".PadRight(50) + vbTab
                textline += "Myydes".PadRight(50) + vbTab
                textline += "Miides".PadRight(50) + vbTab
                textline += "Mjjdes".PadRight(50) + vbNewLine
                ' Point export: one row per selected case and point, each value looked up by
                ' result kind and by the case's position in the child form's Cases list.
                For Each loadcase In CasestoExport
                    For Each Point As Results.SmartPoint In myPoints
                        textline += loadcase.Name.PadRight(50) + vbTab
                        textline += Point.X.ToString.PadRight(50) + vbTab
                        textline += Point.Y.ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Rx, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Ry, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Uz, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mxx, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mxy, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Myy, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mii, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mij, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mjj, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Qx, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Qy, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mxxdes, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Myydes, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Miides, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbTab
                        textline += Point.Result(Results.SmartPoint.AResult.Mjjdes, MultipleFormsAccess.childform.Cases.IndexOf(loadcase)).ToString.PadRight(50) + vbNewLine
                    Next
                Next
            End If
            ' The StreamWriter path constructor creates the file or overwrites an existing one.
            ' Close flushes the text to disk.
            Dim streamwriter As New System.IO.StreamWriter(filename)
            streamwriter.Write(textline.ToCharArray)
            streamwriter.Close()
            MsgBox("file exported successfully.")
            ' Closes the dialog after the success message is dismissed, so each opening of the
            ' dialog exports once.
            Close()
        End If
    End Sub

    ''' <summary>
    ''' The Count check ensures there is an unselected case before Current is read. The highlighted
    ''' case is added to the selected list and then removed from the unselected one.
    ''' </summary>
    Private Sub addButton_Click(sender As System.Object, e As System.EventArgs) Handles addButton.Click
        If CasesnottoExport.Count <> 0 Then
            Dim removedcase As Results.LoadCase = LoadCasesListBindingSource.Current
            CasestoExport.Add(removedcase)
            CasesnottoExport.Remove(removedcase)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of addButton_Click: the highlighted selected case returns to the unselected list, and
    ''' the guard stops it from acting when nothing is selected.
    ''' </summary>
    Private Sub removeButton_Click(sender As System.Object, e As System.EventArgs) Handles removeButton.Click
        If CasestoExport.Count <> 0 Then
            Dim addedcase As Results.LoadCase = LoadCasesListBindingSource1.Current
            CasesnottoExport.Add(addedcase)
            CasestoExport.Remove(addedcase)
        End If
    End Sub
End Class
