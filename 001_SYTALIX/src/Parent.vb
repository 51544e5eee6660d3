' Declares the main window as a Windows Forms Form and holds the references to its parts: the menu
' bar, context menu, tool strips and their buttons, the status strip with its labels and progress
' bar, the file, font, print and page-setup dialogs, a print document and a help provider. Every
' control field is Friend WithEvents, so other code in this assembly can reach them, and any
' method of this class can bind to their events with a Handles clause. The two Private strings at
' the end hold per-form state for help and file locations.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Parent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An IContainer disposes every component added to it when it is itself disposed, so non-visual
    ''' components tracked here do not need their own cleanup.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' With WithEvents, assigning a new object to any of these fields detaches Handles-bound
    ''' methods from the old object and attaches them to the new one, so a replaced control keeps
    ''' its handlers without AddHandler calls.
    ''' </summary>
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Each OpenFileDialog instance keeps its own Filter, InitialDirectory and FileName between
    ''' showings, so two separate dialogs let two kinds of open requests remember their settings
    ''' independently.
    ''' </summary>
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ToolStrip placed in a ToolStripPanel can be docked along that panel's edge, and the panel
    ''' grows or shrinks to fit the strips it holds; an empty panel takes no space.
    ''' </summary>
    Friend WithEvents ToolStripPanel2 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ToolStripPanel3 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ToolStripPanel4 As System.Windows.Forms.ToolStripPanel
    ''' <summary>
    ''' The items below share Main, View and Draw suffixes with the ToolStripMenuItem fields further
    ''' down. A ToolStripItem has one owning strip at a time, so showing the same choice in two
    ''' menus takes two separate item objects.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuDraw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDraw As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' PrintDocument raises BeginPrint, PrintPage and EndPrint while a job runs; a PrintPage
    ''' handler draws one page per call and sets HasMorePages to True to be called again for the
    ''' next page.
    ''' </summary>
    Friend WithEvents myPrintDocument As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' PrintDialog, PrintPreviewDialog and PageSetupDialog each act on the PrintDocument assigned
    ''' to their Document property; ShowDialog on a PrintDialog with no Document set throws.
    ''' </summary>
    Friend WithEvents myPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents DrawToolsold As System.Windows.Forms.ToolStrip
    Friend WithEvents DrawIntPtsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PageSetupMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Bottom, right and left edge panels together with ContentPanel are the pieces a
    ''' ToolStripContainer is built from; the content panel fills whatever space the edge panels
    ''' leave.
    ''' </summary>
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    ''' <summary>
    ''' The Tile, Cascade, Minimize All and Maximize All items below are window-arrangement
    ''' commands, which in Windows Forms act on the MDI child windows of a parent form through
    ''' LayoutMdi or by setting each child's WindowState.
    ''' </summary>
    Friend WithEvents WindowsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVlMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinimizeAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MaxmizeAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewTools As System.Windows.Forms.ToolStrip
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReactionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents actioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuAction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LegendMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectCaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssembliesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PLCTRLMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeamsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BeamsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PathsManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A HelpProvider stores help settings per control through SetHelpKeyword, SetHelpNavigator and
    ''' SetHelpString, and shows them when F1 is pressed while that control has focus.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PLPostManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisclaimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsmMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Legend As System.Windows.Forms.ToolStripButton
    Friend WithEvents DesignCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlabsShowButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlabMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeamsShowButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BeamMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Opendes0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDes As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlabRFT As System.Windows.Forms.ToolStripButton
    Friend WithEvents BeamRFT As System.Windows.Forms.ToolStripButton
    Friend WithEvents SlabRFTMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeamRFTMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignSlabsManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignBeamsManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeflectionStripsManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This item is a plain ToolStripMenuItem like the others; if it is set to toggle, its Checked
    ''' state is what handlers read to decide whether to show or hide.
    ''' </summary>
    Friend WithEvents ShowHidePasms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportDesignDataToRevitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The status strip labels below display text only; nothing in this class writes to them, so
    ''' their text stays at whatever it was last set to until code assigns it again.
    ''' </summary>
    Friend WithEvents SummaryStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PointsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NodesStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ElementsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents IntPtsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CellsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ColumnsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SurfacesStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AddIntPtsStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CaseStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A ToolStripStatusLabel with Spring set to True takes all free width left on the StatusStrip,
    ''' pushing the labels after it to the far side; only one springing label gives a predictable
    ''' layout.
    ''' </summary>
    Friend WithEvents SpringStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Value on a ToolStripProgressBar must stay between Minimum and Maximum, which default to 0
    ''' and 100, and an out-of-range assignment throws ArgumentOutOfRangeException, so callers
    ''' should clamp before setting it.
    ''' </summary>
    Friend WithEvents StatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents CurrentEnvLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EnvStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PunchingCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartDetailingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignCodeButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DesignSlabButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DesigBeamsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeflectionStripsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DesignToolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Being Private, this field can be read and written only by code in this class, including any
    ''' other Partial part of it; as a String it starts as Nothing until assigned.
    ''' </summary>
    Private topicID As String       'Variable to identify the help topic for windows forms
    ''' <summary>
    ''' Like topicID, this string starts as Nothing, so code that joins it with a file name should
    ''' check for Nothing or an empty value before building a path.
    ''' </summary>
    Private inpath As String        'In Path for the Des and IL files A:\PLPOST10\*.des

End Class
