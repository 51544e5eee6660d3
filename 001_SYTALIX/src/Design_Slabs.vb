''' <summary>
''' Shows the slab design regions held in childform.SmartSlabRegions and drives work on them:
''' dialogs to create a region, edit or remove the selected one, and a design run over every region.
''' EditSlabWindows is read and removed by the same list index as SmartSlabRegions, so both lists
''' must stay in the same order. The region at index 0 is handled apart: it cannot be removed, and
''' it never passes reinforcement areas to the design.
''' </summary>
Public Class Design_Slabs
    Dim Changes As Boolean = False
    Private Sub Design_Slabs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DesignSlabRegionListBindingSource.DataSource = childform.SmartSlabRegions
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Create_a_design_slab.ShowDialog()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Closed, not hidden: Mono leaves the windows a modal dialog disabled when it is only hidden.
        Me.Close()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim exportDone As Boolean = False
        ' The dialog is shown again until it sets IsClosed. The flag is then reset so that the
        ' next click shows the dialog again.
        While Not ExportCalcNotes.IsClosed
            ExportCalcNotes.ShowDialog()
        End While
        ExportCalcNotes.IsClosed = False
        If ExportCalcNotes.IsExport = True Then
            exportDone = True
        Else
            childform.exportcalcnotes("null", False, "dummy")
        End If

        For Each mysmartslabregion As Results.DesignSlabRegion In childform.SmartSlabRegions
            Try
                If exportDone Then
                    childform.exportcalcnotes(ExportCalcNotes.TextBox1.Text, True, mysmartslabregion.Name)
                End If


                ' A later region whose first area is basic passes its required bar areas as count
                ' × π × diameter² / 4. For example, 4 bars of diameter 12 give 4 × π × 144 / 4 ≈
                ' 452.4. And evaluates both sides, so myDesignAreas(0) is read even for the first
                ' region. Any exception from this lookup or from the design skips the region
                ' without a message.
                If childform.SmartSlabRegions.IndexOf(mysmartslabregion) > 0 And mysmartslabregion.myDesignAreas(0).IsABasicAra Then
                    Dim AreaTopRein1 As Double = mysmartslabregion.myDesignAreas(0).NoREQTopMajor * Math.PI * mysmartslabregion.myDesignAreas(0).PhiSteelTopMajor ^ 2 / 4
                    Dim AreaBotRein1 As Double = mysmartslabregion.myDesignAreas(0).NoREQBotMajor * Math.PI * mysmartslabregion.myDesignAreas(0).PhiBotSteelMajor ^ 2 / 4
                    Dim AreaTopRein2 As Double = mysmartslabregion.myDesignAreas(0).NoREQTopMinor * Math.PI * mysmartslabregion.myDesignAreas(0).PhiTopSteelMinor ^ 2 / 4
                    Dim AreaBotRein2 As Double = mysmartslabregion.myDesignAreas(0).NoREQBotMinor * Math.PI * mysmartslabregion.myDesignAreas(0).PhiBotSteelMinor ^ 2 / 4

                    childform.startslabdesign(mysmartslabregion.myDesignAreas, True, AreaTopRein1, AreaBotRein1, AreaTopRein2, AreaBotRein2)
                Else
                    ' The first region, and any region whose first area is not basic, is designed
                    ' with the flag off and all four areas zero.
                    childform.startslabdesign(mysmartslabregion.myDesignAreas, False, 0, 0, 0, 0)
                End If
            Catch ex As Exception

            End Try


        Next


    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Create_slab_design_region.ShowDialog()

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The edit window is picked by the list position. Bindings are reset before the modal
        ' dialog to load current data, and after it to show the edits.
        childform.EditSlabWindows.Item(ListBox2.SelectedIndex).loads()
        childform.EditSlabWindows.Item(ListBox2.SelectedIndex).MyDesignSlabsBindingSource.ResetBindings(False)
        childform.EditSlabWindows.Item(ListBox2.SelectedIndex).MyDesignSlabsBindingSource.ResetCurrentItem()
        childform.EditSlabWindows.Item(ListBox2.SelectedIndex).ShowDialog()
        childform.EditSlabWindows.Item(ListBox2.SelectedIndex).MyDesignSlabsBindingSource.ResetBindings(False)
        childform.EditSlabWindows.Item(ListBox2.SelectedIndex).MyDesignSlabsBindingSource.ResetCurrentItem()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' The index is saved before Remove, because removing the region changes the list's
        ' selection.
        Dim selectedRegionIndex As Integer = Me.ListBox2.SelectedIndex
        childform.SmartSlabRegions.Remove(Me.ListBox2.SelectedItem)
        childform.EditSlabWindows.Remove(childform.EditSlabWindows.Item(selectedRegionIndex))
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        ' Index 0 is the region that cannot be removed, so its remove button and checkboxes are
        ' disabled.
        If ListBox2.SelectedIndex = 0 Then
            Button8.Enabled = False
            CheckBox5.Enabled = False
            CheckBox6.Enabled = False
        Else
            Button8.Enabled = True
            CheckBox5.Enabled = True
            CheckBox6.Enabled = True
        End If
        ' The Try also covers a SelectedIndex of -1 or a region with no design areas, leaving the
        ' checkbox captions unchanged.
        Try
            If childform.SmartSlabRegions.Item(ListBox2.SelectedIndex).myDesignAreas(0).ContourBasedBool Then
                CheckBox5.Text = "Show basic reinforcement area"
                CheckBox6.Text = "Show additional reinforcement area"
            Else
                CheckBox5.Text = "Show direction 1 areas"
                CheckBox6.Text = "Show direction 2 areas"
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
