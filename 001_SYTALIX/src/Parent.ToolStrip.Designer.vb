Partial Class Parent
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AxesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NodesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PointsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ElementsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColumnsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CellsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents InternalPointsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AdditionalInternalPointsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NodesNosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PointsNosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ElementsNosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents IntPtsNosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AddIntPtsNosButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ElementsDirButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ElementsNorButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BCLegendButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColumnsInfoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CellsInfoButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PreprocessorTools As System.Windows.Forms.ToolStrip
    Friend WithEvents InputTablesButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MainTools As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintPreviewButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPanel1 As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ReactionButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AsmButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ActionTools As System.Windows.Forms.ToolStrip
    Friend WithEvents ManageButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CaseButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
