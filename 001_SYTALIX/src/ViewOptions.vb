''' <summary>
''' A settings dialog for the drawing in MultipleFormsAccess.childform. On load it copies that
''' form's pens, fills, flags, grid spacing, notation size and buffering mode into its own swatches,
''' checkboxes, trackbar and combo boxes. The user edits these copies, and Button1 writes them all
''' back and repaints. Opacity is the exception: once loading is done, each trackbar move writes
''' FillAlpha and repaints childform at once, and the opacityLive flag switches this on and off.
''' </summary>
Public Class ViewOptions
    Dim topicID As String
    ''' <summary>
    ''' Kept False while the load handler fills the trackbar, so that setting its value there does
    ''' not write FillAlpha back or repaint.
    ''' </summary>
    Dim opacityLive As Boolean = False

    Private Sub ViewOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.myElementsColor.BackColor = MultipleFormsAccess.childform.ElementsPen.Color
        Me.myNodesColor.BackColor = MultipleFormsAccess.childform.NodesBrush.Color
        Me.myPointsColor.BackColor = MultipleFormsAccess.childform.PointsPen.Color
        Me.myBackColor.BackColor = MultipleFormsAccess.childform.PanelBackColor
        Me.myColumnsColor.BackColor = MultipleFormsAccess.childform.ColumnsFill
        Me.myBeamsColor.BackColor = MultipleFormsAccess.childform.BeamsFill
        Me.myCellsColor.BackColor = MultipleFormsAccess.childform.CellsFill
        Me.ColumnsCheckBox.Checked = MultipleFormsAccess.childform.FillColumns
        Me.BeamsCheckBox.Checked = MultipleFormsAccess.childform.FillBeams
        Me.CellsCheckBox.Checked = MultipleFormsAccess.childform.FillCells
        ' Maps alpha 0–255 to a percentage; for example, FillAlpha 127 gives 128/256*100 = 50, and
        ' 255 gives 100.
        Me.OpacityTrackBar.Value = (MultipleFormsAccess.childform.FillAlpha + 1) / 256 * 100
        Me.OpacityLabel.Text = Me.OpacityTrackBar.Value & " %"
        ' Live opacity preview starts only now that the trackbar holds the loaded value.
        opacityLive = True
        Me.GridSpacingComboBox.Text = MultipleFormsAccess.childform.gridspacing
        Me.ComboBox1.Text = MultipleFormsAccess.childform.BeamNotationSize
        Me.ElementthicknessComboBox.Text = MultipleFormsAccess.childform.ElementsPen.Width
        ' The boolean is shown as one of two combo items, and Button1 maps it back by comparing
        ' against the same "At Once" text.
        If MultipleFormsAccess.childform.DoubleBuffering Then
            Me.DblBufferingComboBox.SelectedItem = "At Once"
        Else : Me.DblBufferingComboBox.SelectedItem = "Progressive"
        End If


        ' Setup the HelpProvider.
        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\PLPosthelp.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "4")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "4"

    End Sub

    ''' <summary>
    ''' One handler serves all seven swatches, with sender late-bound to read and set its BackColor.
    ''' Cancelling the dialog leaves the swatch unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles myNodesColor.Click, myPointsColor.Click, myBackColor.Click, myElementsColor.Click, myBeamsColor.Click, myCellsColor.Click, myColumnsColor.Click

        Me.ColorDialog1.Color = sender.BackColor
        If (Me.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            sender.BackColor = ColorDialog1.Color
        End If


    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        ' Text-to-number conversions below can throw on bad input; the catch then shows a message
        ' and leaves the dialog open, while values already assigned before the failure stay
        ' applied.
        Try
            MultipleFormsAccess.childform.ElementsPen.Color = Me.myElementsColor.BackColor
            MultipleFormsAccess.childform.NodesBrush.Color = Me.myNodesColor.BackColor
            MultipleFormsAccess.childform.PointsPen.Color = Me.myPointsColor.BackColor
            MultipleFormsAccess.childform.PanelBackColor = Me.myBackColor.BackColor
            MultipleFormsAccess.childform.ColumnsFill = Me.myColumnsColor.BackColor
            MultipleFormsAccess.childform.CellsFill = Me.myCellsColor.BackColor
            MultipleFormsAccess.childform.BeamsFill = Me.myBeamsColor.BackColor
            MultipleFormsAccess.childform.FillColumns = ColumnsCheckBox.Checked
            MultipleFormsAccess.childform.FillBeams = BeamsCheckBox.Checked
            MultipleFormsAccess.childform.FillCells = CellsCheckBox.Checked
            ' Inverse of the load mapping: 50 becomes 0.5*256-1 = 127, which matches the load
            ' example.
            MultipleFormsAccess.childform.FillAlpha = (Me.OpacityTrackBar.Value) / 100 * 256 - 1
            MultipleFormsAccess.childform.gridspacing = Me.GridSpacingComboBox.Text
            ' Val yields 0 for non-numeric text instead of throwing, unlike the implicit
            ' conversions on the neighbouring lines.
            MultipleFormsAccess.childform.BeamNotationSize = Val(ComboBox1.Text)
            MultipleFormsAccess.childform.ElementsPen.Width = Me.ElementthicknessComboBox.Text
            If Me.DblBufferingComboBox.SelectedItem = "At Once" Then
                MultipleFormsAccess.childform.DoubleBuffering = True
            Else
                MultipleFormsAccess.childform.DoubleBuffering = False
            End If


            ' Stops any later trackbar change from writing FillAlpha or repainting childform.
            opacityLive = False

            Close()

            ' Repaints childform so that it draws with the settings just applied.
            MultipleFormsAccess.childform.Invalidate()

        Catch ex As Exception
            MsgBox("Error : Check Your InPut")
        End Try

    End Sub

    ''' <summary>
    ''' Resets only this dialog's controls, so nothing else reaches childform until Button1 is
    ''' clicked. Setting the trackbar to 50, however, fires the live opacity handler and changes
    ''' FillAlpha at once.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.myElementsColor.BackColor = System.Drawing.Color.Blue
        Me.myNodesColor.BackColor = System.Drawing.Color.Red
        Me.myPointsColor.BackColor = System.Drawing.Color.DarkBlue
        Me.myBackColor.BackColor = System.Drawing.Color.White
        Me.myColumnsColor.BackColor = System.Drawing.Color.Blue
        Me.myCellsColor.BackColor = System.Drawing.Color.Gray
        Me.ColumnsCheckBox.Checked = True
        Me.BeamsCheckBox.Checked = True
        Me.CellsCheckBox.Checked = True
        Me.OpacityTrackBar.Value = 50
        Me.GridSpacingComboBox.Text = 1
        Me.ElementthicknessComboBox.Text = 2
        Me.DblBufferingComboBox.SelectedItem = "At Once"

    End Sub

    ''' <summary>
    ''' Live preview: each move converts the percentage to alpha the same way Button1 does and
    ''' repaints childform.
    ''' </summary>
    Private Sub TrackBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OpacityTrackBar.ValueChanged
        If opacityLive Then
            OpacityLabel.Text = Me.OpacityTrackBar.Value & " %"
            MultipleFormsAccess.childform.FillAlpha = (Me.OpacityTrackBar.Value) / 100 * 256 - 1
            MultipleFormsAccess.childform.Invalidate()
        End If
    End Sub

End Class
