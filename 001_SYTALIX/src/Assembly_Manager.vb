''' <summary>
''' Dialog for the support cell groups and load cell groups. It edits the lists passed to the
''' constructor directly, so each add, delete or load shows up in the caller's lists.
''' </summary>
Public Class Assembly_Manager
    Private thecolumns As List(Of Results.SmartColumn)
    Private theassemblies As Results.ResultsAssemblies
    Private theLoadassemblies As Results.ResultsLoadAssemblies
    Private thecurrentcase As Results.LoadCase
    Private theloadcases As Results.LoadCasesList
    Private topicID As String

    Public Sub New(somecolumns As List(Of Results.SmartColumn), assemblies As Results.ResultsAssemblies, Lassemblies As Results.ResultsLoadAssemblies, currentcase As Results.LoadCase, loadcases As Results.LoadCasesList)
        ' This call is required by the designer.
        InitializeComponent()
        thecolumns = somecolumns
        theassemblies = assemblies
        theLoadassemblies = Lassemblies
        thecurrentcase = currentcase
        theloadcases = loadcases
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub AddButton_Click(sender As System.Object, e As System.EventArgs) Handles AddButton.Click

        ' The + is evaluated before the &, so with two groups the name is "Assembly3". Names can
        ' repeat after a delete. "1" is the comma-separated cell list, so a new group starts with
        ' cell 1.
        Dim localassembly As New Results.ResultsAssembly("Assembly" & theassemblies.Count + 1, "1", thecolumns, thecurrentcase, theloadcases)

        theassemblies.Add(localassembly)
    End Sub

    Private Sub Assembly_Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Every group is pointed at the dialog's load case before binding, so the forces and
        ' moments shown belong to that case.
        For Each localassembly As Results.ResultsAssembly In theassemblies
            localassembly.Currentcase = thecurrentcase
        Next

        ResultsAssembliesBindingSource.DataSource = theassemblies
        ResultsLoadAssembliesBindingSource.DataSource = theLoadassemblies

        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\PLPosthelp.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "18")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "18"

    End Sub

    Private Sub ResultsAssembliesBindingSource_PositionChanged(sender As Object, e As EventArgs) Handles ResultsAssembliesBindingSource.PositionChanged
        ' With an empty list Current is Nothing, so the detail source keeps its last object. The
        ' designer's binding raises this before the constructor sets the list. Mono raises it at
        ' position -1 while a non-empty list is being bound, where Current throws.
        If theassemblies Is Nothing OrElse theassemblies.Count = 0 OrElse ResultsAssembliesBindingSource.Position < 0 Then

            '"Object reference not set to an instance of an object" Exception will thrown when you try to get item if list is empty.
        Else
            ResultsAssemblyBindingSource.DataSource = ResultsAssembliesBindingSource.Current
        End If
    End Sub


    Private Sub PrincipalButton_Click(sender As Object, e As EventArgs) Handles PrincipalButton.Click
        Dim currentassembly As Results.ResultsAssembly

        currentassembly = ResultsAssemblyBindingSource.Current

        currentassembly.UsePrincipal()

        ' Makes the bound boxes re-read the values that UsePrincipal changed.
        ResultsAssemblyBindingSource.ResetCurrentItem()
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        Dim currentassembly As Results.ResultsAssembly

        currentassembly = ResultsAssemblyBindingSource.Current

        Using export As New ExportResultsDialog(currentassembly)
            export.ShowDialog()
        End Using
        ' The export steps the group through the exported cases; the drawing shows this case.
        currentassembly.Currentcase = thecurrentcase
    End Sub

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        Dim currentassembly As Results.ResultsAssembly

        currentassembly = ResultsAssemblyBindingSource.Current

        ResultsAssemblyBindingSource.MoveNext()

        theassemblies.Remove(currentassembly)

        If theassemblies.Count = 0 Then

            '"Object reference not set to an instance of an object" Exception will thrown when you try to get item if list is empty.
        Else
            ' Rebinds the detail boxes to whichever group the list now shows.
            ResultsAssemblyBindingSource.DataSource = ResultsAssembliesBindingSource.Current
        End If


    End Sub

    Private Sub LoadButton_Click(sender As Object, e As EventArgs) Handles LoadButton.Click
        Dim currentassembly As Results.ResultsAssembly

        currentassembly = ResultsAssemblyBindingSource.Current

        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        Dim filepath As String = OpenFileDialog1.FileName

        FileOpen(1, filepath, OpenMode.Input)
        Try
        Dim nrows As Integer
        ' The file holds a row count, then for each row: ID, CG x, CG y, cell count, and then the
        ' cells.
        Input(1, nrows)

        Dim i As Integer
        Dim j As Integer
        Dim lastcells As Integer
        Dim x As Single
        Dim y As Single
        For i = 1 To nrows
            Input(1, lastcells)
            Input(1, x)
            Input(1, y)
            Dim numcells As Integer
            Input(1, numcells)
            Dim theval As String = ""
            Dim assemblycells As Integer
            ' The first cell is read before the loop, so 3 cells 4, 7, 9 give "4,7,9" with no
            ' leading comma.
            Input(1, assemblycells)
            theval = assemblycells.ToString
            For j = 2 To numcells
                Input(1, assemblycells)
                theval = String.Concat(theval, ",", assemblycells.ToString)
            Next

            Dim newassembly As New Results.ResultsAssembly(CStr(lastcells), theval, thecolumns, thecurrentcase, theloadcases)

            ' The centroid is taken from the file rather than computed from the cells.
            newassembly.CGIsUserDefined = True
            newassembly.CG.x = x
            newassembly.CG.y = y

            theassemblies.Add(newassembly)

        Next
        Finally
            FileClose(1)
        End Try

        Try
            ' Results for non-combination cases are read only once, and IsRead then skips later
            ' reads. Any exception is reported, and groups added above stay in the list.
            If childform.myColumnPlot.IsRead = False Then
                For Each item As Results.LoadCase In childform.Cases
                    If item.IsaCombo = False Then
                        childform.ReaddotT(childform.SmartColumns, item)
                    End If
                Next item
                childform.myColumnPlot.IsRead = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ExportAllButton_Click(sender As Object, e As EventArgs) Handles ExportAllButton.Click
        Using export As New ExportResultsDialog(theassemblies)
            export.ShowDialog()
        End Using
        For Each localassembly As Results.ResultsAssembly In theassemblies
            localassembly.Currentcase = thecurrentcase
        Next
    End Sub

End Class
