Partial Class Geometry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResultsContextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PathsManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CasesContextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontsContextItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuAssemblies = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuBeams = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DesignCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefineUnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignMaterialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignSlabsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignBeamsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PunchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeflectionCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClosePlineButton = New System.Windows.Forms.Button()
        Me.DoneButton = New System.Windows.Forms.Button()
        Me.NodesBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.MyDataset = New SYTALIX.SYTALIXDataSet()
        Me.ImportFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ExtremePointsBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.ElementNodesBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.ElementconnectivityBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.InternalPointsBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.CellsBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColumnsBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.SurfacesBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.RunFileBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.AIPFileBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.BoundaryConditionsBinding = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1.SuspendLayout()
        Me.PanelContextMenu.SuspendLayout()
        CType(Me.NodesBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyDataset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtremePointsBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ElementNodesBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ElementconnectivityBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InternalPointsBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellsBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnsBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SurfacesBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RunFileBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AIPFileBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoundaryConditionsBinding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.ContextMenuStrip = Me.PanelContextMenu
        Me.Panel1.Controls.Add(Me.ClosePlineButton)
        Me.Panel1.Controls.Add(Me.DoneButton)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1009, 589)
        Me.Panel1.TabIndex = 0
        '
        'PanelContextMenu
        '
        Me.PanelContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResultsContextMenuItem, Me.PathsManagerToolStripMenuItem, Me.CasesContextMenuItem, Me.FontsContextItem, Me.ColorsToolStripMenuItem, Me.ToolStripMenuAssemblies, Me.ToolStripMenuBeams, Me.ToolStripSeparator3, Me.DesignCodesToolStripMenuItem, Me.DefineUnitsToolStripMenuItem, Me.DesignMaterialsToolStripMenuItem, Me.DesignSlabsToolStripMenuItem, Me.DesignBeamsToolStripMenuItem, Me.PunchToolStripMenuItem, Me.DeflectionCheckToolStripMenuItem})
        Me.PanelContextMenu.Name = "PanelContextMenu"
        Me.PanelContextMenu.Size = New System.Drawing.Size(163, 318)
        '
        'ResultsContextMenuItem
        '
        Me.ResultsContextMenuItem.Name = "ResultsContextMenuItem"
        Me.ResultsContextMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ResultsContextMenuItem.Text = "Results Manager"
        '
        'PathsManagerToolStripMenuItem
        '
        Me.PathsManagerToolStripMenuItem.Name = "PathsManagerToolStripMenuItem"
        Me.PathsManagerToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PathsManagerToolStripMenuItem.Text = "Paths Manager"
        '
        'CasesContextMenuItem
        '
        Me.CasesContextMenuItem.Name = "CasesContextMenuItem"
        Me.CasesContextMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CasesContextMenuItem.Text = "Select Case"
        '
        'FontsContextItem
        '
        Me.FontsContextItem.Name = "FontsContextItem"
        Me.FontsContextItem.Size = New System.Drawing.Size(162, 22)
        Me.FontsContextItem.Text = "&Font"
        '
        'ColorsToolStripMenuItem
        '
        Me.ColorsToolStripMenuItem.Name = "ColorsToolStripMenuItem"
        Me.ColorsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ColorsToolStripMenuItem.Text = "&View Options"
        '
        'ToolStripMenuAssemblies
        '
        Me.ToolStripMenuAssemblies.Name = "ToolStripMenuAssemblies"
        Me.ToolStripMenuAssemblies.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripMenuAssemblies.Text = "Assemblies"
        '
        'ToolStripMenuBeams
        '
        Me.ToolStripMenuBeams.Name = "ToolStripMenuBeams"
        Me.ToolStripMenuBeams.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripMenuBeams.Text = "Beams"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'DesignCodesToolStripMenuItem
        '
        Me.DesignCodesToolStripMenuItem.Name = "DesignCodesToolStripMenuItem"
        Me.DesignCodesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DesignCodesToolStripMenuItem.Text = "Design codes"
        '
        'DefineUnitsToolStripMenuItem
        '
        Me.DefineUnitsToolStripMenuItem.Name = "DefineUnitsToolStripMenuItem"
        Me.DefineUnitsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DefineUnitsToolStripMenuItem.Text = "Define units"
        '
        'DesignMaterialsToolStripMenuItem
        '
        Me.DesignMaterialsToolStripMenuItem.Name = "DesignMaterialsToolStripMenuItem"
        Me.DesignMaterialsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DesignMaterialsToolStripMenuItem.Text = "Design materials"
        '
        'DesignSlabsToolStripMenuItem
        '
        Me.DesignSlabsToolStripMenuItem.Name = "DesignSlabsToolStripMenuItem"
        Me.DesignSlabsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DesignSlabsToolStripMenuItem.Text = "Design slabs"
        '
        'DesignBeamsToolStripMenuItem
        '
        Me.DesignBeamsToolStripMenuItem.Name = "DesignBeamsToolStripMenuItem"
        Me.DesignBeamsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DesignBeamsToolStripMenuItem.Text = "Design beams"
        '
        'PunchToolStripMenuItem
        '
        Me.PunchToolStripMenuItem.Name = "PunchToolStripMenuItem"
        Me.PunchToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PunchToolStripMenuItem.Text = "Punching check"
        '
        'DeflectionCheckToolStripMenuItem
        '
        Me.DeflectionCheckToolStripMenuItem.Name = "DeflectionCheckToolStripMenuItem"
        Me.DeflectionCheckToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DeflectionCheckToolStripMenuItem.Text = "Deflection check"
        '
        'ClosePlineButton
        '
        Me.ClosePlineButton.Location = New System.Drawing.Point(929, -1)
        Me.ClosePlineButton.Name = "ClosePlineButton"
        Me.ClosePlineButton.Size = New System.Drawing.Size(79, 29)
        Me.ClosePlineButton.TabIndex = 1
        Me.ClosePlineButton.Text = "Close Pline"
        Me.ClosePlineButton.UseVisualStyleBackColor = True
        Me.ClosePlineButton.Visible = False
        '
        'DoneButton
        '
        Me.DoneButton.Location = New System.Drawing.Point(929, 26)
        Me.DoneButton.Name = "DoneButton"
        Me.DoneButton.Size = New System.Drawing.Size(79, 29)
        Me.DoneButton.TabIndex = 0
        Me.DoneButton.Text = "Done"
        Me.DoneButton.UseVisualStyleBackColor = True
        Me.DoneButton.Visible = False
        '
        'NodesBinding
        '
        Me.NodesBinding.DataMember = "Nodes"
        Me.NodesBinding.DataSource = Me.MyDataset
        '
        'MyDataset
        '
        Me.MyDataset.DataSetName = "SYTALIXDataSet"
        Me.MyDataset.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ImportFileDialog
        '
        Me.ImportFileDialog.DefaultExt = "in"
        Me.ImportFileDialog.Filter = "Load Cases File (*.LC)|*.LC|Beam Assembly File (*.basm)|*.basm|Input Files (*.in)|" &
    "*.in|Run Files (*.run)|*.run|AIP Files (*.aip)|*.aip|All files (*.*)|*.*"
        Me.ImportFileDialog.Title = "Import Input File"
        '
        'Geometry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1009, 589)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Geometry"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "untitled"
        Me.TransparencyKey = System.Drawing.Color.Transparent
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.PanelContextMenu.ResumeLayout(False)
        CType(Me.NodesBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyDataset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtremePointsBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ElementNodesBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ElementconnectivityBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InternalPointsBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellsBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnsBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SurfacesBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RunFileBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AIPFileBinding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BoundaryConditionsBinding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyDataset As SYTALIX.SYTALIXDataSet
    Friend WithEvents NodesBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ExtremePointsBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ElementNodesBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ElementconnectivityBinding As System.Windows.Forms.BindingSource
    Friend WithEvents InternalPointsBinding As System.Windows.Forms.BindingSource
    Friend WithEvents CellsBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ColumnsBinding As System.Windows.Forms.BindingSource
    Friend WithEvents SurfacesBinding As System.Windows.Forms.BindingSource
    Friend WithEvents PanelContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FontsContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunFileBinding As System.Windows.Forms.BindingSource
    Friend WithEvents AIPFileBinding As System.Windows.Forms.BindingSource
    Friend WithEvents BoundaryConditionsBinding As System.Windows.Forms.BindingSource
    Friend WithEvents ImportFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ResultsContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CasesContextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuAssemblies As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuBeams As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PathsManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoneButton As System.Windows.Forms.Button
    Friend WithEvents ClosePlineButton As System.Windows.Forms.Button
    Friend WithEvents DesignCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefineUnitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignMaterialsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignSlabsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesignBeamsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PunchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeflectionCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
