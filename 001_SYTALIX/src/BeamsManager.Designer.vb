<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BeamsManager
    Inherits System.Windows.Forms.Form

    'Obsługa formularza przesłania metodę dispose, aby wyczyścić listę składników.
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

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: poniższa procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to zmodyfikować w Projektancie formularzy systemu Windows. 
    'Nie należy go modyfikować w edytorze kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Show_ResultLabel As System.Windows.Forms.Label
        Dim Show_NodesLabel As System.Windows.Forms.Label
        Dim Show_ElementsLabel As System.Windows.Forms.Label
        Dim Show_DirectionsLabel As System.Windows.Forms.Label
        Dim Show_ElementsNosLabel As System.Windows.Forms.Label
        Dim Show_NodesNosLabel As System.Windows.Forms.Label
        Dim Show_ResultValueLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Show_ResultCheckBox = New System.Windows.Forms.CheckBox()
        Me.BeamsPlotBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Show_NodesCheckBox = New System.Windows.Forms.CheckBox()
        Me.Show_ElementsCheckBox = New System.Windows.Forms.CheckBox()
        Me.Show_DirectionsCheckBox = New System.Windows.Forms.CheckBox()
        Me.ResultComboBox = New System.Windows.Forms.ComboBox()
        Me.Show_ElementsNosCheckBox = New System.Windows.Forms.CheckBox()
        Me.Show_NodesNosCheckBox = New System.Windows.Forms.CheckBox()
        Me.Show_ResultValueCheckBox = New System.Windows.Forms.CheckBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.NameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShowResultDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DesignBeamListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Show_ResultLabel = New System.Windows.Forms.Label()
        Show_NodesLabel = New System.Windows.Forms.Label()
        Show_ElementsLabel = New System.Windows.Forms.Label()
        Show_DirectionsLabel = New System.Windows.Forms.Label()
        Show_ElementsNosLabel = New System.Windows.Forms.Label()
        Show_NodesNosLabel = New System.Windows.Forms.Label()
        Show_ResultValueLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CType(Me.BeamsPlotBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignBeamListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Show_ResultLabel
        '
        Show_ResultLabel.AutoSize = True
        Show_ResultLabel.Location = New System.Drawing.Point(304, 112)
        Show_ResultLabel.Name = "Show_ResultLabel"
        Show_ResultLabel.Size = New System.Drawing.Size(70, 13)
        Show_ResultLabel.TabIndex = 2
        Show_ResultLabel.Text = "Show Result:"
        '
        'Show_NodesLabel
        '
        Show_NodesLabel.AutoSize = True
        Show_NodesLabel.Location = New System.Drawing.Point(303, 22)
        Show_NodesLabel.Name = "Show_NodesLabel"
        Show_NodesLabel.Size = New System.Drawing.Size(71, 13)
        Show_NodesLabel.TabIndex = 3
        Show_NodesLabel.Text = "Show Nodes:"
        '
        'Show_ElementsLabel
        '
        Show_ElementsLabel.AutoSize = True
        Show_ElementsLabel.Location = New System.Drawing.Point(291, 52)
        Show_ElementsLabel.Name = "Show_ElementsLabel"
        Show_ElementsLabel.Size = New System.Drawing.Size(83, 13)
        Show_ElementsLabel.TabIndex = 5
        Show_ElementsLabel.Text = "Show Elements:"
        '
        'Show_DirectionsLabel
        '
        Show_DirectionsLabel.AutoSize = True
        Show_DirectionsLabel.Location = New System.Drawing.Point(287, 82)
        Show_DirectionsLabel.Name = "Show_DirectionsLabel"
        Show_DirectionsLabel.Size = New System.Drawing.Size(87, 13)
        Show_DirectionsLabel.TabIndex = 7
        Show_DirectionsLabel.Text = "Show Directions:"
        '
        'Show_ElementsNosLabel
        '
        Show_ElementsNosLabel.AutoSize = True
        Show_ElementsNosLabel.Location = New System.Drawing.Point(403, 52)
        Show_ElementsNosLabel.Name = "Show_ElementsNosLabel"
        Show_ElementsNosLabel.Size = New System.Drawing.Size(105, 13)
        Show_ElementsNosLabel.TabIndex = 12
        Show_ElementsNosLabel.Text = "Show Elements Nos:"
        '
        'Show_NodesNosLabel
        '
        Show_NodesNosLabel.AutoSize = True
        Show_NodesNosLabel.Location = New System.Drawing.Point(415, 22)
        Show_NodesNosLabel.Name = "Show_NodesNosLabel"
        Show_NodesNosLabel.Size = New System.Drawing.Size(93, 13)
        Show_NodesNosLabel.TabIndex = 14
        Show_NodesNosLabel.Text = "Show Nodes Nos:"
        '
        'Show_ResultValueLabel
        '
        Show_ResultValueLabel.AutoSize = True
        Show_ResultValueLabel.Location = New System.Drawing.Point(274, 148)
        Show_ResultValueLabel.Name = "Show_ResultValueLabel"
        Show_ResultValueLabel.Size = New System.Drawing.Size(100, 13)
        Show_ResultValueLabel.TabIndex = 16
        Show_ResultValueLabel.Text = "Show Result Value:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 4)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(77, 13)
        Label1.TabIndex = 20
        Label1.Text = "Design beams:"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(481, 225)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Show_ResultCheckBox
        '
        Me.Show_ResultCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_Result", True))
        Me.Show_ResultCheckBox.Location = New System.Drawing.Point(380, 107)
        Me.Show_ResultCheckBox.Name = "Show_ResultCheckBox"
        Me.Show_ResultCheckBox.Size = New System.Drawing.Size(22, 24)
        Me.Show_ResultCheckBox.TabIndex = 3
        '
        'BeamsPlotBindingSource
        '
        Me.BeamsPlotBindingSource.DataSource = GetType(SYTALIX.Results.BeamsPlot)
        '
        'Show_NodesCheckBox
        '
        Me.Show_NodesCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_Nodes", True))
        Me.Show_NodesCheckBox.Location = New System.Drawing.Point(380, 17)
        Me.Show_NodesCheckBox.Name = "Show_NodesCheckBox"
        Me.Show_NodesCheckBox.Size = New System.Drawing.Size(22, 24)
        Me.Show_NodesCheckBox.TabIndex = 4
        '
        'Show_ElementsCheckBox
        '
        Me.Show_ElementsCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_Elements", True))
        Me.Show_ElementsCheckBox.Location = New System.Drawing.Point(380, 47)
        Me.Show_ElementsCheckBox.Name = "Show_ElementsCheckBox"
        Me.Show_ElementsCheckBox.Size = New System.Drawing.Size(22, 24)
        Me.Show_ElementsCheckBox.TabIndex = 6
        '
        'Show_DirectionsCheckBox
        '
        Me.Show_DirectionsCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_Directions", True))
        Me.Show_DirectionsCheckBox.Location = New System.Drawing.Point(380, 77)
        Me.Show_DirectionsCheckBox.Name = "Show_DirectionsCheckBox"
        Me.Show_DirectionsCheckBox.Size = New System.Drawing.Size(22, 24)
        Me.Show_DirectionsCheckBox.TabIndex = 8
        '
        'ResultComboBox
        '
        Me.ResultComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BeamsPlotBindingSource, "result", True))
        Me.ResultComboBox.FormattingEnabled = True
        Me.ResultComboBox.Location = New System.Drawing.Point(418, 107)
        Me.ResultComboBox.Name = "ResultComboBox"
        Me.ResultComboBox.Size = New System.Drawing.Size(121, 21)
        Me.ResultComboBox.TabIndex = 11
        '
        'Show_ElementsNosCheckBox
        '
        Me.Show_ElementsNosCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_ElementsNos", True))
        Me.Show_ElementsNosCheckBox.Location = New System.Drawing.Point(514, 47)
        Me.Show_ElementsNosCheckBox.Name = "Show_ElementsNosCheckBox"
        Me.Show_ElementsNosCheckBox.Size = New System.Drawing.Size(20, 24)
        Me.Show_ElementsNosCheckBox.TabIndex = 13
        '
        'Show_NodesNosCheckBox
        '
        Me.Show_NodesNosCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_NodesNos", True))
        Me.Show_NodesNosCheckBox.Location = New System.Drawing.Point(514, 17)
        Me.Show_NodesNosCheckBox.Name = "Show_NodesNosCheckBox"
        Me.Show_NodesNosCheckBox.Size = New System.Drawing.Size(23, 24)
        Me.Show_NodesNosCheckBox.TabIndex = 15
        '
        'Show_ResultValueCheckBox
        '
        Me.Show_ResultValueCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BeamsPlotBindingSource, "Show_ResultValue", True))
        Me.Show_ResultValueCheckBox.Location = New System.Drawing.Point(380, 143)
        Me.Show_ResultValueCheckBox.Name = "Show_ResultValueCheckBox"
        Me.Show_ResultValueCheckBox.Size = New System.Drawing.Size(22, 24)
        Me.Show_ResultValueCheckBox.TabIndex = 17
        '
        'TrackBar1
        '
        Me.TrackBar1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BeamsPlotBindingSource, "maxordpixels", True))
        Me.TrackBar1.Location = New System.Drawing.Point(271, 174)
        Me.TrackBar1.Maximum = 1000
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(312, 45)
        Me.TrackBar1.TabIndex = 18
        Me.TrackBar1.TickFrequency = 10
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(467, 144)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 24)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Export"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameDataGridViewTextBoxColumn, Me.ShowResultDataGridViewCheckBoxColumn})
        Me.DataGridView1.DataSource = Me.DesignBeamListBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(15, 22)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(245, 217)
        Me.DataGridView1.TabIndex = 21
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        '
        'ShowResultDataGridViewCheckBoxColumn
        '
        Me.ShowResultDataGridViewCheckBoxColumn.DataPropertyName = "ShowResult"
        Me.ShowResultDataGridViewCheckBoxColumn.HeaderText = "ShowResult"
        Me.ShowResultDataGridViewCheckBoxColumn.Name = "ShowResultDataGridViewCheckBoxColumn"
        '
        'DesignBeamListBindingSource
        '
        Me.DesignBeamListBindingSource.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        '
        'BeamsManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 251)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Show_ResultValueLabel)
        Me.Controls.Add(Me.Show_ResultValueCheckBox)
        Me.Controls.Add(Show_NodesNosLabel)
        Me.Controls.Add(Me.Show_NodesNosCheckBox)
        Me.Controls.Add(Show_ElementsNosLabel)
        Me.Controls.Add(Me.Show_ElementsNosCheckBox)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.ResultComboBox)
        Me.Controls.Add(Show_DirectionsLabel)
        Me.Controls.Add(Me.Show_DirectionsCheckBox)
        Me.Controls.Add(Show_ElementsLabel)
        Me.Controls.Add(Me.Show_ElementsCheckBox)
        Me.Controls.Add(Show_NodesLabel)
        Me.Controls.Add(Me.Show_NodesCheckBox)
        Me.Controls.Add(Show_ResultLabel)
        Me.Controls.Add(Me.Show_ResultCheckBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BeamsManager"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BeamsManager"
        CType(Me.BeamsPlotBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignBeamListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents BeamsPlotBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Show_ResultCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Show_NodesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Show_ElementsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Show_DirectionsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ResultComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Show_ElementsNosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Show_NodesNosCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Show_ResultValueCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ShowResultDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DesignBeamListBindingSource As System.Windows.Forms.BindingSource
End Class
