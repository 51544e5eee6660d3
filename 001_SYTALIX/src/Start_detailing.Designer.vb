<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Start_detailing
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.BeamColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RegionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BottomColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StirrupsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LongBarsColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BeamColumn, Me.RegionColumn, Me.TopColumn, Me.BottomColumn, Me.StirrupsColumn, Me.LongBarsColumn})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(560, 300)
        Me.DataGridView1.TabIndex = 0
        '
        'BeamColumn
        '
        Me.BeamColumn.HeaderText = "Beam"
        Me.BeamColumn.Name = "BeamColumn"
        '
        'RegionColumn
        '
        Me.RegionColumn.HeaderText = "Region"
        Me.RegionColumn.Name = "RegionColumn"
        '
        'TopColumn
        '
        Me.TopColumn.HeaderText = "Top steel"
        Me.TopColumn.Name = "TopColumn"
        Me.TopColumn.Width = 85
        '
        'BottomColumn
        '
        Me.BottomColumn.HeaderText = "Bottom steel"
        Me.BottomColumn.Name = "BottomColumn"
        Me.BottomColumn.Width = 85
        '
        'StirrupsColumn
        '
        Me.StirrupsColumn.HeaderText = "Stirrups"
        Me.StirrupsColumn.Name = "StirrupsColumn"
        Me.StirrupsColumn.Width = 85
        '
        'LongBarsColumn
        '
        Me.LongBarsColumn.HeaderText = "Long. bars"
        Me.LongBarsColumn.Name = "LongBarsColumn"
        Me.LongBarsColumn.Width = 85
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Details..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(497, 322)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Start_detailing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Start_detailing"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detailing"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BeamColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RegionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BottomColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StirrupsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LongBarsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
