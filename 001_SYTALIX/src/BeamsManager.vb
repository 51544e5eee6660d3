' Dialog that lists the shared child form's beams in a grid and binds the beams plot given to its
' constructor. On load it fills the grid, offers every BeamResult name in a fixed combo and points
' F1 help at topic "20". Its buttons close the dialog, ask the child form to re-read beam geometry
' or local results, or open an export dialog on the same plot.
Imports System.Windows.Forms
Imports SYTALIX.Results
Public Class BeamsManager
    ''' <summary>
    ''' Set once in the constructor, then bound on load and passed to the export dialog.
    ''' </summary>
    Dim mybeamsplot As BeamsPlot
    Private topicID As String

    Public Sub New(ByVal beamsplot As BeamsPlot)
        InitializeComponent()
        mybeamsplot = beamsplot
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BeamsManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.DesignBeamListBindingSource.DataSource = MultipleFormsAccess.childform.SmartBeams
        ' Mono fills the grid's cells only when the grid is bound again once the list is set.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.DataSource = Me.DesignBeamListBindingSource
        Me.BeamsPlotBindingSource.DataSource = mybeamsplot
        ' Names come straight from the enum, so its members become the combo's entries.
        Dim options = [Enum].GetNames(GetType(BeamResult))
        ResultComboBox.Items.AddRange(options)
        ResultComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        Me.HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\PLPosthelp.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "20")
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.topicID = "20"
    End Sub

    Private Sub RereadButton_Click(sender As Object, e As EventArgs)
        MultipleFormsAccess.childform.RereadBeamsGeo()
    End Sub

    Private Sub ReadBeamResButton_Click(sender As Object, e As EventArgs)
        MultipleFormsAccess.childform.RereadBeamsLocalResults()
        ' The grid is enabled only after local results have been re-read.
        Me.DataGridView1.Enabled = True
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As EventArgs) Handles Button1.Click
        ' Using disposes the modal export dialog once it closes.
        Using myform As New ExportResultsDialog(mybeamsplot)
            myform.ShowDialog()
        End Using
    End Sub

End Class
