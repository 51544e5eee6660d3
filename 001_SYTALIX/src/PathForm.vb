''' <summary>
''' Loads sampled paths from text files into shared arrays, computes per-path statistics, and lets
''' the user pick a path, enable or disable it and set its scale. Each path's points occupy a
''' contiguous slice of AllDataArray. GuideArray holds each path's start and end indices, InfoArray
''' its title and descriptor, and ValArray its maximum, integral and scale, all indexed by path
''' number. Handlers read and write the path chosen by CurrentPathNo. Changing the list selection
''' sets that number and updates CurrentPathTextBox, whose TextChanged handler refreshes every
''' displayed field. The checkbox handler recomputes DrawPathsFlag from all enabled flags, and a
''' save handler writes every path to one text file.
''' </summary>
Public Class PathForm

    Dim topicID As String

    ''' <summary>
    ''' Reads a header of descriptor, title and point count, then one x, y, value triple per point,
    ''' appends the path after earlier ones and makes it the current path.
    ''' </summary>
    Private Sub LoadPathButton_Click(sender As Object, e As EventArgs) Handles LoadPathButton.Click
        Dim counter As Integer
        Dim samplelength As Integer
        Dim descriptor As String
        Dim sampletitle As String
        Dim temp As Single
        Dim result1 As Single
        Dim result2 As Single

        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Dim pathname = OpenFileDialog1.FileName
        Dim nrPTstrt As Integer
        ' The new path's points start right after those already loaded, so every path keeps a
        ' contiguous index range.
        nrPTstrt = totalPTno
        FileOpen(1, pathname, OpenMode.Input)
        ' Counted before the header is read, so the catch below can undo it when the header is
        ' bad.
        totalPathsNo = totalPathsNo + 1
        Try
            Input(1, descriptor)
            Input(1, sampletitle)
            Input(1, samplelength)
        Catch
            FileClose(1)
            totalPathsNo = totalPathsNo - 1
            Throw
        End Try
        totalPTno = totalPTno + samplelength
        Dim nrPTend As Integer
        nrPTend = totalPTno - 1


        ' ReDim Preserve can only grow the last dimension, which is why the point or path index
        ' comes second; index 0 of the first dimension is unused, so columns 1 to 3 of
        ' AllDataArray hold x, y and value.
        ReDim Preserve AllDataArray(3, totalPTno)
        ReDim Preserve InfoArray(2, totalPathsNo)
        ReDim Preserve GuideArray(4, totalPathsNo)
        ReDim Preserve ValArray(3, totalPathsNo)
        InfoArray(1, totalPathsNo - 1) = sampletitle
        InfoArray(2, totalPathsNo - 1) = descriptor
        GuideArray(1, totalPathsNo - 1) = nrPTstrt
        GuideArray(2, totalPathsNo - 1) = nrPTend
        ' Checking the box raises CheckedChanged, which writes 1 into the current path's flag and
        ' recomputes DrawPathsFlag; saving and restoring keeps the previously current path's flag
        ' unchanged while the new path starts enabled.
        Dim previousEnabled = GuideArray(3, CurrentPathNo)
        EnabledCheckBox.Checked = True
        GuideArray(3, CurrentPathNo) = previousEnabled
        GuideArray(3, totalPathsNo - 1) = 1
        pathslist.Items.Add(InfoArray(2, totalPathsNo - 1))

        PathInfoTextBox.Text = InfoArray(1, totalPathsNo - 1)
        PathPTnoTextBox.Text = nrPTend - nrPTstrt + 1


        Try
            For counter = nrPTstrt To nrPTend
                Input(1, AllDataArray(1, counter))
                Input(1, AllDataArray(2, counter))
                Input(1, AllDataArray(3, counter))
            Next
        Catch
            FileClose(1)
            totalPathsNo = totalPathsNo - 1
            ' Undo the point count and the list entry added above so a failed load leaves the
            ' counters as they were.
            totalPTno = nrPTstrt
            pathslist.Items.RemoveAt(pathslist.Items.Count - 1)
            Throw
        End Try
        FileClose(1)

        ' Finds the largest absolute value; strict > keeps the first point reaching it, and its
        ' index goes to GuideArray(4). Example: values 2, -5, 5 give 5 at the second point.
        temp = 0
        For counter = nrPTstrt To nrPTend
            If Math.Abs(AllDataArray(3, counter)) > temp Then
                temp = Math.Abs(AllDataArray(3, counter))
                GuideArray(4, totalPathsNo - 1) = counter
            End If
        Next counter

        ValArray(1, totalPathsNo - 1) = temp


        MaxValueTextBox.Text = ValArray(1, totalPathsNo - 1).ToString

        result1 = 0
        result2 = 0
        ' result1 adds each value twice, and result2 sums the straight-line x, y distance between
        ' neighbouring points, giving the total path length.
        For counter = nrPTstrt To nrPTend
            result1 = result1 + 2 * AllDataArray(3, counter)
            If Not (counter = nrPTend) Then
                result2 = result2 + Math.Sqrt((AllDataArray(1, counter) - AllDataArray(1, counter + 1)) ^ 2 + (AllDataArray(2, counter) - AllDataArray(2, counter + 1)) ^ 2)
            End If
        Next counter

        'calculate value
        result1 = result1 - AllDataArray(3, nrPTstrt) - AllDataArray(3, nrPTend)
        ' Trapezoid sum over points, not distance: n points make n - 1 intervals. Example: values
        ' 1, 2, 3 over a length of 4 give (12 - 1 - 3) * 4 / (2 * 2) = 8. A path with one point
        ' divides by zero.
        result1 = result1 * result2 / (2 * (nrPTend - nrPTstrt))
        ValArray(2, totalPathsNo - 1) = result1
        TotalValueTextBox.Text = ValArray(2, totalPathsNo - 1).ToString
        ' New paths start with scale 150; smtext shows scale divided by maximum, e.g. 150 / 3 =
        ' 50.
        ValArray(3, totalPathsNo - 1) = 150
        CurrentPathNo = totalPathsNo - 1


        ' Selecting the new entry runs pathslist_SelectedIndexChanged, which updates
        ' CurrentPathTextBox and, through its TextChanged handler, the checkbox, info fields and
        ' trackbar.
        pathslist.SelectedIndex = CurrentPathNo
        CurrentPathTextBox.Text = CurrentPathNo.ToString
        smtext.Text = ValArray(3, totalPathsNo - 1) / ValArray(1, totalPathsNo - 1)
    End Sub

    ''' <summary>
    ''' Writes each path as title, descriptor, start index, end index and enabled flag on separate
    ''' lines, then one tab-separated x, y, value line per point.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Dim ind As Integer
        Dim indstr As Integer
        Dim indend As Integer


        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Dim pathname = SaveFileDialog1.FileName
        FileOpen(1, pathname, OpenMode.Output)
        ' The Finally closes file 1 even if a write fails, so the fixed file number is free for
        ' the next open.
        Try
        For ind = 0 To totalPathsNo - 1
            PrintLine(1, InfoArray(1, ind).ToString)
            PrintLine(1, InfoArray(2, ind).ToString)
            PrintLine(1, GuideArray(1, ind).ToString)
            PrintLine(1, GuideArray(2, ind).ToString)
            PrintLine(1, GuideArray(3, ind).ToString)
            indstr = GuideArray(1, ind)
            indend = GuideArray(2, ind)
            For indnew = indstr To indend
                Print(1, AllDataArray(1, indnew).ToString & vbTab)
                Print(1, AllDataArray(2, indnew).ToString & vbTab)
                PrintLine(1, AllDataArray(3, indnew).ToString)
            Next
        Next
        Finally
            FileClose(1)
        End Try

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    ''' <summary>
    ''' Stores the checkbox state as the current path's 1 or 0 flag, then turns drawing on when at
    ''' least one path is enabled. Example: flags 0, 1, 0 sum to 1, so DrawPathsFlag is True.
    ''' </summary>
    Private Sub EnabledCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles EnabledCheckBox.CheckedChanged
        If EnabledCheckBox.Checked = True Then
            GuideArray(3, CurrentPathNo) = 1
        Else
            GuideArray(3, CurrentPathNo) = 0
        End If

        Dim checksum As Integer
        checksum = 0
        For counterPL = 0 To totalPathsNo - 1
            checksum = checksum + GuideArray(3, counterPL)
        Next

        If checksum = 0 Then
            DrawPathsFlag = False
        Else
            DrawPathsFlag = True
        End If

    End Sub

    ''' <summary>
    ''' The path number is the list position, since entries are added in load order. The smtext line
    ''' reads TrackBar1 after the text change has moved it to this path's scale, which happens only
    ''' when the number text actually changes.
    ''' </summary>
    Private Sub pathslist_SelectedIndexChanged(sender As Object, e As EventArgs) Handles pathslist.SelectedIndexChanged
        CurrentPathNo = Val(pathslist.SelectedIndex)

        CurrentPathTextBox.Text = CurrentPathNo.ToString
        ScaleValueTextBox.Text = ValArray(3, CurrentPathNo).ToString
        smtext.Text = TrackBar1.Value / ValArray(1, CurrentPathNo)

    End Sub

    Private Sub PTcloseButton_Click(sender As Object, e As EventArgs) Handles PTcloseButton.Click
        ' Ends the modal show (Hide does not under Mono); the form is hidden, not disposed, so the
        ' loaded paths and form state stay for the next show.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Acts as the refresh point for all fields of the current path. Setting Checked runs the
    ''' checkbox handler, which writes back the same flag. TrackBar1.Value must lie within the
    ''' trackbar's range, and setting it in code does not raise Scroll, so the stored scale is not
    ''' rewritten.
    ''' </summary>
    Private Sub CurrentPathTextBox_TextChanged(sender As Object, e As EventArgs) Handles CurrentPathTextBox.TextChanged
        If GuideArray(3, CurrentPathNo) = 1 Then
            EnabledCheckBox.Checked = True
        Else
            EnabledCheckBox.Checked = False
        End If
        PathInfoTextBox.Text = InfoArray(1, CurrentPathNo)
        PathPTnoTextBox.Text = GuideArray(2, CurrentPathNo) - GuideArray(1, CurrentPathNo) + 1
        MaxValueTextBox.Text = ValArray(1, CurrentPathNo).ToString
        TotalValueTextBox.Text = ValArray(2, CurrentPathNo).ToString
        TrackBar1.Value = ValArray(3, CurrentPathNo)
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    ''' <summary>
    ''' Only user moves of the trackbar reach here; the new position becomes the current path's
    ''' scale.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ValArray(3, CurrentPathNo) = TrackBar1.Value
        ScaleValueTextBox.Text = ValArray(3, CurrentPathNo).ToString
        smtext.Text = TrackBar1.Value / ValArray(1, CurrentPathNo)
    End Sub

    Private Sub ScaleValueTextBox_TextChanged(sender As Object, e As EventArgs) Handles ScaleValueTextBox.TextChanged


    End Sub

    ''' <summary>
    ''' Points F1 help for this form at topic 16 of the help file beside the executable.
    ''' </summary>
    Private Sub PathForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'help
        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\PLPosthelp.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "16")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "16"
    End Sub
End Class
