''' <summary>
''' Dialog for managing the strip, contour and column-plot results held by childform, each shown
''' through its own binding source. On load it binds those sources to childform's lists, fills the
''' result and status combo boxes with enum names, selects an enabled contour and sets up help. The
''' buttons remove strips or contours, export solved results through ExportResultsDialog, and
''' recompute a strip's angle from its slope. Column reactions are read only when the column plot is
''' enabled, and IsRead on myColumnPlot records that; column export needs it set, and clearing it
''' makes the next enabling read again.
''' </summary>
Public Class Results_Manager

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Results_Manager_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The three binding sources take childform's collections and plot object, so the bound
        ' controls show and edit those objects rather than a separate list.
        StripsListBindingSource.DataSource = childform.SmartStrips
        ContoursListBindingSource.DataSource = childform.SmartContours
        ColumnPlotBindingSource.DataSource = childform.myColumnPlot
        ' GetNames returns the names ordered by their underlying values, so an item's index
        ' follows its value.
        StripResultComboBox.Items.AddRange(System.Enum.GetNames(GetType(Results.SmartPoint.AResult)))
        StripResultComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        StatusComboBox.Items.AddRange(System.Enum.GetNames(GetType(Results.SolStatus)))
        StatusComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        ContourResultComboBox.Items.AddRange(System.Enum.GetNames(GetType(Results.SmartPoint.AResult)))
        ContourResultComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        ColumnResultComboBox.Items.AddRange(System.Enum.GetNames(GetType(Results.Reaction)))
        ColumnResultComboBox.DropDownStyle = ComboBoxStyle.DropDownList

        ' Each enabled contour moves the position, so the last enabled one in list order ends up
        ' selected; with none enabled the position is left where it was.
        For Each icontour As Results.Contour In childform.SmartContours
            If icontour.Enabled = True Then
                ContoursListBindingSource.Position = childform.SmartContours.IndexOf(icontour)
            End If
        Next

        ' Initialize the HelpProvider.
        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\PLPosthelp.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "15")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "15"
        ' The result and status lists are filled after the bindings first showed their values,
        ' so the values are shown again now that the lists hold them.
        StripsListBindingSource.ResetBindings(False)
        ContoursListBindingSource.ResetBindings(False)
        ColumnPlotBindingSource.ResetBindings(False)
    End Sub
    Private topicID As String

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button.Click
        ' The current strip is taken from the binding source, so whichever strip the user has
        ' selected is removed from childform's list.
        childform.SmartStrips.Remove(CType(StripsListBindingSource.Current, Results.Strip))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The first contour in the list is never removed; any other selected contour is.
        If childform.SmartContours.IndexOf(CType(ContoursListBindingSource.Current, Results.Contour)) = 0 Then
        Else
            childform.SmartContours.Remove(CType(ContoursListBindingSource.Current, Results.Contour))
        End If
    End Sub

    Private Sub EnabledCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles EnabledCheckBox1.CheckedChanged
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        Dim currentstrip As Results.Strip = CType(StripsListBindingSource.Current, Results.Strip)

        ' Only ToBeSolved blocks export; every other status opens the export dialog.
        If currentstrip.Status = Results.SolStatus.ToBeSolved Then
            MsgBox("This Strip has not been solved Yet.")
        Else
            Using ExportDialog As New ExportResultsDialog(currentstrip)
                ExportDialog.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub ExportContourButton_Click(sender As Object, e As EventArgs) Handles ExportContourButton.Click
        Dim currentContour As Results.Contour = CType(ContoursListBindingSource.Current, Results.Contour)

        If currentContour.Status = Results.SolStatus.ToBeSolved Then
            MsgBox("This Contour has not been solved Yet.")
        Else
            Using ExportDialog As New ExportResultsDialog(currentContour)
                ExportDialog.ShowDialog()
            End Using
        End If
    End Sub


    Private Sub StatusComboBox_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles StatusComboBox.SelectionChangeCommitted
        ' Committing the first status entry switches the selection to the second, so the first
        ' value can't be chosen from this box.
        If StatusComboBox.SelectedIndex = 0 Then
            StatusComboBox.SelectedIndex = 1
        End If
    End Sub


    Private Sub EnabledCheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles EnabledCheckBox2.CheckedChanged
        If EnabledCheckBox2.Checked = True Then
            ' Reactions are read once per enabling: every load case that is not a combination is
            ' read into SmartColumns, then IsRead keeps later checks from reading again.
            ' Unchecking the box changes nothing.
            If childform.myColumnPlot.IsRead = False Then
                For Each LoadCase As Results.LoadCase In childform.Cases
                    If LoadCase.IsaCombo = False Then
                        childform.ReaddotT(childform.SmartColumns, LoadCase)
                    End If
                Next
                childform.myColumnPlot.IsRead = True
                ' max and min show the range of the reactions just read, not the one before.
                MaxTextBox1.DataBindings(0).ReadValue()
                MinTextBox1.DataBindings(0).ReadValue()
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Export needs the reactions gathered by EnabledCheckBox2_CheckedChanged first.
        If childform.myColumnPlot.IsRead = True Then
            Using ExportDialog As New ExportResultsDialog(childform.SmartColumns)
                ExportDialog.ShowDialog()
            End Using
        Else
            MsgBox("Columns results have not been gathered yet; Enable column plot before proceeding.")
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' With IsRead cleared, the next time EnabledCheckBox2 becomes checked the column reactions
        ' are read again.
        childform.myColumnPlot.IsRead = False
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim currentstrip As Results.Strip = CType(StripsListBindingSource.Current, Results.Strip)
        ' Atan gives radians in (-π/2, π/2), so Theta falls between -90 and 90 degrees; slope 1
        ' gives 45, slope 0.5 gives 26.57, which CInt rounds to 27. The reset then makes the bound
        ' controls show the new Theta.
        currentstrip.Theta = CInt(Math.Atan(currentstrip.Slope) * 180 / Math.PI)
        StripsListBindingSource.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Mono validates every box of a group that the focus leaves, and each bound box then writes
    ''' its text back; a max or min written back becomes user-defined. So a max or min box writes
    ''' only when the user typed in it.
    ''' </summary>
    Private Sub MaxMin_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MaxTextBox.Validating, MinTextBox.Validating, MaxTextBox1.Validating, MinTextBox1.Validating
        Dim box As TextBox = CType(sender, TextBox)
        ' Modified is true only after the user edits the text, so a box the focus merely passes
        ' through gets Never and leaves its bound value alone. The mode is chosen again at each
        ' Validating of the box.
        box.DataBindings(0).DataSourceUpdateMode = If(box.Modified, DataSourceUpdateMode.OnValidation, DataSourceUpdateMode.Never)
    End Sub

    Private Sub StripsBox_Enter(sender As Object, e As EventArgs) Handles StripsBox.Enter

    End Sub
End Class
