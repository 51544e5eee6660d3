' Wires the main window's toolbar buttons and menu items to three kinds of behaviour. Hover
' handlers point the form's F1 help at a numbered topic. Toggle handlers flip a display flag on
' childform and repaint it. The rest open modal dialogs, PDF manuals or message boxes. Every hover
' handler writes its help settings against the form itself rather than the hovered control, so the
' item hovered last decides what F1 opens, and topicID keeps the same keyword as a string. Each
' toggle copies the flipped flag into both a toolbar button and its menu twin, so their check
' marks stay equal whichever one was clicked.
Imports System.Windows.Forms
Imports System.IO
Partial Public Class Parent
    Inherits System.Windows.Forms.Form

#Region "shared variables"
#End Region

#Region "Methods"
    ''' <summary>
    ''' The elements buttons, the status label and the info and legend buttons that follow all map
    ''' to help topic 21; between hover handlers only the keyword string changes.
    ''' </summary>
    Private Sub ElementsDirButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElementsDirButton.MouseHover
        ' HelpNavigator.TopicId makes the HelpProvider treat the keyword as a numeric topic id
        ' inside the help file named by HelpNamespace. Because the settings are stored for Me, F1
        ' anywhere on the form opens this topic until another hover replaces it.
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        ' Without SetShowHelp set to True the HelpProvider would not answer F1 for the form, even
        ' with a keyword set.
        HelpProvider1.SetShowHelp(Me, True)
        ' topicID mirrors the keyword as a string; the help menu handler further down passes this
        ' field straight to Help.ShowHelp.
        topicID = "21"
    End Sub
    Private Sub ElementsNorButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ElementsNorButton.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub
    Private Sub AddIntPtsStatusLabel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddIntPtsStatusLabel.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub
    Private Sub CellsInfoButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellsInfoButton.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub
    Private Sub BCLegendButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCLegendButton.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub
    Private Sub ColumnsInfoButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnsInfoButton.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub
    ''' <summary>
    ''' One handler serves both the toolbar button and its menu item, so hovering either leads F1 to
    ''' topic 6.
    ''' </summary>
    Private Sub ReactionButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReactionButton.MouseHover, ReactionsMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "6")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "6"
    End Sub
    ''' <summary>
    ''' AsmButton and LegendMenuItem share topic 7 here, while clicks on the legend are handled by a
    ''' separate toggle further down.
    ''' </summary>
    Private Sub LegendButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles AsmButton.MouseHover, LegendMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "7")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "7"
    End Sub

    ''' <summary>
    ''' Topics 9, 10, 11 and 8 in the next four handlers follow the same four steps; only the
    ''' keyword and the topicID value differ.
    ''' </summary>
    Private Sub RConcMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "9")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "9"
    End Sub
    Private Sub QContMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "10")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "10"
    End Sub
    Private Sub MAxMinButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "11")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "11"
    End Sub
    Private Sub DrawStripButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "8")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "8"
    End Sub
    ''' <summary>
    ''' The Manage button and its menu item share topic 15 through one handler.
    ''' </summary>
    Private Sub ManageButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ManageButton.MouseHover, ManageMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "15")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "15"
    End Sub
    Private Sub CaseButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseButton.MouseHover, SelectCaseMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "17")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "17"
    End Sub
    ''' <summary>
    ''' Only PLCTRLMenuItem raises this handler, whatever its name suggests; it points F1 at topic
    ''' 19.
    ''' </summary>
    Private Sub ControlsButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PLCTRLMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "19")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "19"
    End Sub
    ''' <summary>
    ''' Only AssembliesMenuItem raises this handler; it points F1 at topic 18.
    ''' </summary>
    Private Sub AssembliesButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssembliesMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "18")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "18"
    End Sub
    Private Sub BeamsButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeamsButton.MouseHover, BeamsMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "20")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "20"
    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' The top-level menus take the lowest topic numbers: File is 1, Toolbars 2, Windows 3, and the
    ''' two numbered menu items after them 4 and 5.
    ''' </summary>
    Private Sub FileToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "1")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "1"
    End Sub
    Private Sub ToolbarsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarsToolStripMenuItem.Click

    End Sub
    Private Sub ToolbarsToolStripMenuItem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolbarsToolStripMenuItem.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "2")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "2"
    End Sub

    Private Sub WindowsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WindowsMenuItem.Click

    End Sub
    ''' <summary>
    ''' This is bound to MouseMove rather than MouseHover, so topic 3 is written again on every
    ''' pointer movement over the Windows menu instead of once after the hover delay.
    ''' </summary>
    Private Sub WindowsMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles WindowsMenuItem.MouseMove
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "3")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "3"
    End Sub
    Private Sub ToolStripMenuItem3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "4")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "4"
    End Sub

    Private Sub ToolStripMenuItem4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "5")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "5"
    End Sub
    ''' <summary>
    ''' Topic 16 follows the same pattern as the other hover handlers.
    ''' </summary>
    Private Sub PathsManButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "16")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "16"
    End Sub

    Private Sub ContourmeshButton_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ResultOptionsButton_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PrintToolStripButton_MouseLeave(sender As Object, e As EventArgs) Handles PrintToolStripButton.MouseLeave

    End Sub

    ''' <summary>
    ''' These two buttons join the topic 21 group listed at the top of the region.
    ''' </summary>
    Private Sub IntPtsNosButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles IntPtsNosButton.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub

    Private Sub BCButton_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCButton.MouseHover
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "21")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "21"
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The working directory and the file name both come from mypath, with a backslash inserted
        ' before the file name.
        Dim p As New Process
        p.StartInfo.WorkingDirectory = mypath
        p.StartInfo.FileName = mypath & "\FirstReadManual.pdf"
        ' Existence is checked before Start, so a missing manual produces a message box instead of
        ' an exception from the process launch.
        If File.Exists(mypath & "\FirstReadManual.pdf") Then
            p.Start()
        Else
            MsgBox("The First read manual does not exist, please install the PLPAK documentations")
        End If
    End Sub

    Private Sub PLPostManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PLPostManualToolStripMenuItem.Click
        ' Same launch-or-warn sequence as the first manual, applied to the design manual in the
        ' same folder.
        Dim p As New Process
        p.StartInfo.WorkingDirectory = mypath
        p.StartInfo.FileName = mypath & "\PLDesignManual.pdf"
        If File.Exists(mypath & "\PLDesignManual.pdf") Then
            p.Start()
        Else
            MsgBox("The PLDesign manual does not exist, please install the PLPAK documentations")
        End If
    End Sub

    Private Sub DisclaimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisclaimerToolStripMenuItem.Click
        ' The disclaimer is one string built by joining lines with vbCrLf breaks, shown in a
        ' single modal message box.
        MsgBox(
                    "Disclaimer:" & vbCrLf & vbCrLf &
                    "Considerable time, effort and expense have gone into the development and" & vbCrLf &
                    "documentation of the PLPAK software. The PLPAK software has been " & vbCrLf &
                    "thoroughly tested and used. The PLPAK software should be used by " & vbCrLf &
                    "engineers with good understanding of concrete behavior, pre-stressing " & vbCrLf &
                    "and structural mechanics." & vbCrLf &
                    "The user accepts and understands that no warranty is expressed or implied " & vbCrLf &
                    "by the developers or the distributors on the accuracy or the reliability of" & vbCrLf &
                    "the PLPAK software. The user must explicitly understand the assumptions of " & vbCrLf &
                    "the PLPAK software and must independently verify the results produced by" & vbCrLf &
                    "the PLPAK software."
                )
    End Sub

    Private Sub PLPostHelpToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Unlike the hover handlers, this arms F1 with topic 0 and also opens the help at once
        ' through Help.ShowHelp, using the same help file as HelpProvider1.
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "0")
        HelpProvider1.SetShowHelp(Me, True)
        topicID = "0"
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.TopicId, topicID)
    End Sub

#End Region

    Private Sub ShowHideAssembliesToolStripMenuItem_Click(sender As Object, e As EventArgs)

        ' Flips the assemblies flag on childform and copies it to both the toolbar button and the
        ' menu item, so their checked states stay equal.
        childform.AsmInfobool = Not childform.AsmInfobool
        AsmButton.Checked = childform.AsmInfobool
        AsmMenuItem.Checked = childform.AsmInfobool

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles Legend.Click, LegendMenuItem.Click
        ' Legend and LegendMenuItem both raise this handler. After the flip, Invalidate makes
        ' childform repaint, so the legend appears or disappears at once.
        childform.Showlegend = Not childform.Showlegend
        Legend.Checked = childform.Showlegend
        LegendMenuItem.Checked = childform.Showlegend
        childform.Invalidate()
    End Sub
    Private Sub DesignCodeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DesignCodesToolStripMenuItem.Click, DesignCodeButton.Click
        ' The viewer cannot run a design. This handler and ToolStripButton2 only tell the user to
        ' load a .des or .des0 file.
        MsgBox("This is only a viewer for already designed slab. Please load .des/.des0 file")
    End Sub
    Private Sub DefineUnitsButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' ShowDialog is modal, so the main window stays blocked until the units dialog closes; the
        ' other manager dialogs below behave the same way.
        Define_units.ShowDialog()
    End Sub
    Private Sub DesignMaterialButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Design_Materials.ShowDialog()
    End Sub

    Private Sub DesignSlabButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DesignSlabsManagerToolStripMenuItem.Click, DesignSlabButton.Click

        Design_Slabs.ShowDialog()
    End Sub

    Private Sub Slabs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SlabsShowButton.Click, SlabMenuItem.Click

        ' Same flip, mirror and repaint order as the legend toggle, here for slab visibility.
        childform.SlabShowbool = Not childform.SlabShowbool
        SlabsShowButton.Checked = childform.SlabShowbool
        SlabMenuItem.Checked = childform.SlabShowbool
        childform.Invalidate()
    End Sub

    Private Sub DesigBeamsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DesignBeamsManagerToolStripMenuItem.Click, DesigBeamsButton.Click
        Design_Beams.ShowDialog()
    End Sub

    Private Sub BeamsShowButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BeamsShowButton.Click, BeamMenuItem.Click
        ' Beam visibility follows the same order. Without Invalidate the drawing would stay stale
        ' until something else triggers a repaint.
        childform.BeamShowbool = Not childform.BeamShowbool
        BeamsShowButton.Checked = childform.BeamShowbool
        BeamMenuItem.Checked = childform.BeamShowbool
        childform.Invalidate()
    End Sub

    Private Sub DeflectionStripsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeflectionStripsManagerToolStripMenuItem.Click, DeflectionStripsButton.Click
        Deflection_Strips_Manager.ShowDialog()
    End Sub

    Private Sub Opendes0ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Opendes0ToolStripMenuItem.Click, OpenDes.Click
        ' Results are loaded only when the dialog returns OK; cancelling leaves whatever childform
        ' already shows.
        If (OpenFileDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
            childform.OpenDESResults(OpenFileDialog2.FileName)
        End If
    End Sub

    Private Sub SlabRFT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SlabRFT.Click, SlabRFTMenuItem.Click
        ' Slab and beam reinforcement each keep their own flag on childform, so toggling one
        ' leaves the other's display unchanged.
        childform.SlabRFTShowbool = Not childform.SlabRFTShowbool
        SlabRFT.Checked = childform.SlabRFTShowbool
        SlabRFTMenuItem.Checked = childform.SlabRFTShowbool
        childform.Invalidate()
    End Sub

    Private Sub BeamRFT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BeamRFT.Click, BeamRFTMenuItem.Click
        ' Beam reinforcement uses the same flip, mirror and repaint sequence as the slab
        ' reinforcement toggle above.
        childform.BeamRFTShowbool = Not childform.BeamRFTShowbool
        BeamRFT.Checked = childform.BeamRFTShowbool
        BeamRFTMenuItem.Checked = childform.BeamRFTShowbool
        childform.Invalidate()
    End Sub

    Private Sub ToolStripButton2_Click_2(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        MsgBox("This is only a viewer for already designed slab. Please load .des/.des0 file")
    End Sub
    ''' <summary>
    ''' Shows and hides the zero moment lines
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The zero moment flag is mirrored only into ShowHidePasms. The dialog opens only when the
        ' lines are being switched on; switching off just clears the flag.
        childform.ZeroMomentShowbool = Not childform.ZeroMomentShowbool
        ShowHidePasms.Checked = childform.ZeroMomentShowbool
        If childform.ZeroMomentShowbool = True Then
            Show_zero_moment_lines.ShowDialog()
        End If
    End Sub

    Private Sub ExportDesignDataToRevitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportDesignDataToRevitToolStripMenuItem.Click
        ' The export dialog opens modally and returns control here only after it is closed.
        Export_to_revit.ShowDialog()

    End Sub

    Private Sub MenuStrip_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

    End Sub

    Private Sub ToolStripButton5_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' The toolbar button passes the work straight to childform.Assemble, with no arguments and
        ' no checks on this side.
        childform.Assemble()
    End Sub

    Private Sub ToolStripButton6_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton6.Click, PunchingCheckToolStripMenuItem.Click
        ' Both the toolbar button and the menu item open the same punching dialog modally.
        Punching_check.ShowDialog()
    End Sub

    Private Sub ToolStripButton7_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton7.Click, ShowHidePasms.Click
        ' PunchCRSShowBool uses the same flip, mirror and repaint pattern. ShowHidePasms acts both
        ' as a trigger here and as the checked indicator.
        childform.PunchCRSShowBool = Not childform.PunchCRSShowBool
        ToolStripButton7.Checked = childform.PunchCRSShowBool
        ShowHidePasms.Checked = childform.PunchCRSShowBool
        childform.Invalidate()
    End Sub

    Private Sub StartDetailingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartDetailingToolStripMenuItem.Click, ToolStripButton8.Click
        ' Detailing starts from either the menu item or ToolStripButton8, and both go through one
        ' modal dialog.
        Start_detailing.ShowDialog()
    End Sub

End Class
