<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Results_Manager
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim IDLabel1 As System.Windows.Forms.Label
        Dim NpointsLabel As System.Windows.Forms.Label
        Dim EnabledLabel As System.Windows.Forms.Label
        Dim ResultLabel As System.Windows.Forms.Label
        Dim MaxLabel As System.Windows.Forms.Label
        Dim MinLabel As System.Windows.Forms.Label
        Dim MinIsUserdefinedLabel As System.Windows.Forms.Label
        Dim MaxIsUserdefinedLabel As System.Windows.Forms.Label
        Dim IDLabel As System.Windows.Forms.Label
        Dim NLabel As System.Windows.Forms.Label
        Dim SpacingLabel As System.Windows.Forms.Label
        Dim StatusLabel1 As System.Windows.Forms.Label
        Dim CurrentVariableLabel As System.Windows.Forms.Label
        Dim EnabledLabel1 As System.Windows.Forms.Label
        Dim OrderedPairLabel As System.Windows.Forms.Label
        Dim OrderedPairLabel1 As System.Windows.Forms.Label
        Dim EnabledLabel2 As System.Windows.Forms.Label
        Dim MaxLabel1 As System.Windows.Forms.Label
        Dim MaxIsUserdefinedLabel1 As System.Windows.Forms.Label
        Dim MinLabel1 As System.Windows.Forms.Label
        Dim MinIsUserdefinedLabel1 As System.Windows.Forms.Label
        Dim NLabel1 As System.Windows.Forms.Label
        Dim CurrentVariableLabel1 As System.Windows.Forms.Label
        Dim StatusLabel2 As System.Windows.Forms.Label
        Dim IthetaLabel As System.Windows.Forms.Label
        Dim IthetaLabel1 As System.Windows.Forms.Label
        Dim TotalEnabledLabel As System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.StripResultComboBox = New System.Windows.Forms.ComboBox()
        Me.StripsListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EnabledCheckBox = New System.Windows.Forms.CheckBox()
        Me.Button = New System.Windows.Forms.Button()
        Me.NpointsTextBox = New System.Windows.Forms.TextBox()
        Me.IDTextBox1 = New System.Windows.Forms.TextBox()
        Me.StripsListBox = New System.Windows.Forms.ListBox()
        Me.StripsBox = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.IthetaTextBox = New System.Windows.Forms.TextBox()
        Me.StatusComboBox = New System.Windows.Forms.ComboBox()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.OrderedPairTextBox1 = New System.Windows.Forms.TextBox()
        Me.OrderedPairTextBox = New System.Windows.Forms.TextBox()
        Me.ContoursBox = New System.Windows.Forms.GroupBox()
        Me.IthetaTextBox1 = New System.Windows.Forms.TextBox()
        Me.ContoursListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ExportContourButton = New System.Windows.Forms.Button()
        Me.EnabledCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ContourResultComboBox = New System.Windows.Forms.ComboBox()
        Me.StatusTextBox1 = New System.Windows.Forms.TextBox()
        Me.SpacingTextBox = New System.Windows.Forms.TextBox()
        Me.NTextBox = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.MaxIsUserdefinedCheckBox = New System.Windows.Forms.CheckBox()
        Me.MinIsUserdefinedCheckBox = New System.Windows.Forms.CheckBox()
        Me.MinTextBox = New System.Windows.Forms.TextBox()
        Me.ContoursListBox = New System.Windows.Forms.ListBox()
        Me.MaxTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TotalEnabledCheckBox = New System.Windows.Forms.CheckBox()
        Me.ColumnPlotBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColumnResultComboBox = New System.Windows.Forms.ComboBox()
        Me.NTextBox1 = New System.Windows.Forms.TextBox()
        Me.MinIsUserdefinedCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.MinTextBox1 = New System.Windows.Forms.TextBox()
        Me.MaxIsUserdefinedCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.MaxTextBox1 = New System.Windows.Forms.TextBox()
        Me.EnabledCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        IDLabel1 = New System.Windows.Forms.Label()
        NpointsLabel = New System.Windows.Forms.Label()
        EnabledLabel = New System.Windows.Forms.Label()
        ResultLabel = New System.Windows.Forms.Label()
        MaxLabel = New System.Windows.Forms.Label()
        MinLabel = New System.Windows.Forms.Label()
        MinIsUserdefinedLabel = New System.Windows.Forms.Label()
        MaxIsUserdefinedLabel = New System.Windows.Forms.Label()
        IDLabel = New System.Windows.Forms.Label()
        NLabel = New System.Windows.Forms.Label()
        SpacingLabel = New System.Windows.Forms.Label()
        StatusLabel1 = New System.Windows.Forms.Label()
        CurrentVariableLabel = New System.Windows.Forms.Label()
        EnabledLabel1 = New System.Windows.Forms.Label()
        OrderedPairLabel = New System.Windows.Forms.Label()
        OrderedPairLabel1 = New System.Windows.Forms.Label()
        EnabledLabel2 = New System.Windows.Forms.Label()
        MaxLabel1 = New System.Windows.Forms.Label()
        MaxIsUserdefinedLabel1 = New System.Windows.Forms.Label()
        MinLabel1 = New System.Windows.Forms.Label()
        MinIsUserdefinedLabel1 = New System.Windows.Forms.Label()
        NLabel1 = New System.Windows.Forms.Label()
        CurrentVariableLabel1 = New System.Windows.Forms.Label()
        StatusLabel2 = New System.Windows.Forms.Label()
        IthetaLabel = New System.Windows.Forms.Label()
        IthetaLabel1 = New System.Windows.Forms.Label()
        TotalEnabledLabel = New System.Windows.Forms.Label()
        CType(Me.StripsListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StripsBox.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContoursBox.SuspendLayout()
        CType(Me.ContoursListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ColumnPlotBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDLabel1
        '
        IDLabel1.AutoSize = True
        IDLabel1.Location = New System.Drawing.Point(190, 21)
        IDLabel1.Name = "IDLabel1"
        IDLabel1.Size = New System.Drawing.Size(21, 13)
        IDLabel1.TabIndex = 3
        IDLabel1.Text = "ID:"
        '
        'NpointsLabel
        '
        NpointsLabel.AutoSize = True
        NpointsLabel.Location = New System.Drawing.Point(165, 55)
        NpointsLabel.Name = "NpointsLabel"
        NpointsLabel.Size = New System.Drawing.Size(46, 13)
        NpointsLabel.TabIndex = 4
        NpointsLabel.Text = "Npoints:"
        '
        'EnabledLabel
        '
        EnabledLabel.AutoSize = True
        EnabledLabel.Location = New System.Drawing.Point(330, 23)
        EnabledLabel.Name = "EnabledLabel"
        EnabledLabel.Size = New System.Drawing.Size(49, 13)
        EnabledLabel.TabIndex = 6
        EnabledLabel.Text = "Enabled:"
        '
        'ResultLabel
        '
        ResultLabel.AutoSize = True
        ResultLabel.Location = New System.Drawing.Point(330, 57)
        ResultLabel.Name = "ResultLabel"
        ResultLabel.Size = New System.Drawing.Size(40, 13)
        ResultLabel.TabIndex = 8
        ResultLabel.Text = "Result:"
        '
        'MaxLabel
        '
        MaxLabel.AutoSize = True
        MaxLabel.Location = New System.Drawing.Point(342, 113)
        MaxLabel.Name = "MaxLabel"
        MaxLabel.Size = New System.Drawing.Size(29, 13)
        MaxLabel.TabIndex = 4
        MaxLabel.Text = "max:"
        '
        'MinLabel
        '
        MinLabel.AutoSize = True
        MinLabel.Location = New System.Drawing.Point(342, 87)
        MinLabel.Name = "MinLabel"
        MinLabel.Size = New System.Drawing.Size(26, 13)
        MinLabel.TabIndex = 6
        MinLabel.Text = "min:"
        '
        'MinIsUserdefinedLabel
        '
        MinIsUserdefinedLabel.AutoSize = True
        MinIsUserdefinedLabel.Location = New System.Drawing.Point(183, 87)
        MinIsUserdefinedLabel.Name = "MinIsUserdefinedLabel"
        MinIsUserdefinedLabel.Size = New System.Drawing.Size(98, 13)
        MinIsUserdefinedLabel.TabIndex = 9
        MinIsUserdefinedLabel.Text = "Min Is Userdefined:"
        '
        'MaxIsUserdefinedLabel
        '
        MaxIsUserdefinedLabel.AutoSize = True
        MaxIsUserdefinedLabel.Location = New System.Drawing.Point(180, 113)
        MaxIsUserdefinedLabel.Name = "MaxIsUserdefinedLabel"
        MaxIsUserdefinedLabel.Size = New System.Drawing.Size(101, 13)
        MaxIsUserdefinedLabel.TabIndex = 11
        MaxIsUserdefinedLabel.Text = "Max Is Userdefined:"
        '
        'IDLabel
        '
        IDLabel.AutoSize = True
        IDLabel.Location = New System.Drawing.Point(177, 22)
        IDLabel.Name = "IDLabel"
        IDLabel.Size = New System.Drawing.Size(21, 13)
        IDLabel.TabIndex = 19
        IDLabel.Text = "ID:"
        '
        'NLabel
        '
        NLabel.AutoSize = True
        NLabel.Location = New System.Drawing.Point(182, 56)
        NLabel.Name = "NLabel"
        NLabel.Size = New System.Drawing.Size(18, 13)
        NLabel.TabIndex = 20
        NLabel.Text = "N:"
        '
        'SpacingLabel
        '
        SpacingLabel.AutoSize = True
        SpacingLabel.Location = New System.Drawing.Point(342, 56)
        SpacingLabel.Name = "SpacingLabel"
        SpacingLabel.Size = New System.Drawing.Size(49, 13)
        SpacingLabel.TabIndex = 21
        SpacingLabel.Text = "Spacing:"
        '
        'StatusLabel1
        '
        StatusLabel1.AutoSize = True
        StatusLabel1.Location = New System.Drawing.Point(169, 143)
        StatusLabel1.Name = "StatusLabel1"
        StatusLabel1.Size = New System.Drawing.Size(40, 13)
        StatusLabel1.TabIndex = 22
        StatusLabel1.Text = "Status:"
        '
        'CurrentVariableLabel
        '
        CurrentVariableLabel.AutoSize = True
        CurrentVariableLabel.Location = New System.Drawing.Point(342, 140)
        CurrentVariableLabel.Name = "CurrentVariableLabel"
        CurrentVariableLabel.Size = New System.Drawing.Size(85, 13)
        CurrentVariableLabel.TabIndex = 23
        CurrentVariableLabel.Text = "Current Variable:"
        '
        'EnabledLabel1
        '
        EnabledLabel1.AutoSize = True
        EnabledLabel1.Location = New System.Drawing.Point(342, 22)
        EnabledLabel1.Name = "EnabledLabel1"
        EnabledLabel1.Size = New System.Drawing.Size(49, 13)
        EnabledLabel1.TabIndex = 24
        EnabledLabel1.Text = "Enabled:"
        '
        'OrderedPairLabel
        '
        OrderedPairLabel.AutoSize = True
        OrderedPairLabel.Location = New System.Drawing.Point(330, 81)
        OrderedPairLabel.Name = "OrderedPairLabel"
        OrderedPairLabel.Size = New System.Drawing.Size(29, 13)
        OrderedPairLabel.TabIndex = 12
        OrderedPairLabel.Text = "End:"
        '
        'OrderedPairLabel1
        '
        OrderedPairLabel1.AutoSize = True
        OrderedPairLabel1.Location = New System.Drawing.Point(165, 84)
        OrderedPairLabel1.Name = "OrderedPairLabel1"
        OrderedPairLabel1.Size = New System.Drawing.Size(32, 13)
        OrderedPairLabel1.TabIndex = 14
        OrderedPairLabel1.Text = "Start:"
        '
        'EnabledLabel2
        '
        EnabledLabel2.AutoSize = True
        EnabledLabel2.Location = New System.Drawing.Point(11, 30)
        EnabledLabel2.Name = "EnabledLabel2"
        EnabledLabel2.Size = New System.Drawing.Size(49, 13)
        EnabledLabel2.TabIndex = 0
        EnabledLabel2.Text = "Enabled:"
        '
        'MaxLabel1
        '
        MaxLabel1.AutoSize = True
        MaxLabel1.Location = New System.Drawing.Point(359, 26)
        MaxLabel1.Name = "MaxLabel1"
        MaxLabel1.Size = New System.Drawing.Size(29, 13)
        MaxLabel1.TabIndex = 2
        MaxLabel1.Text = "max:"
        '
        'MaxIsUserdefinedLabel1
        '
        MaxIsUserdefinedLabel1.AutoSize = True
        MaxIsUserdefinedLabel1.Location = New System.Drawing.Point(211, 30)
        MaxIsUserdefinedLabel1.Name = "MaxIsUserdefinedLabel1"
        MaxIsUserdefinedLabel1.Size = New System.Drawing.Size(101, 13)
        MaxIsUserdefinedLabel1.TabIndex = 4
        MaxIsUserdefinedLabel1.Text = "Max Is Userdefined:"
        '
        'MinLabel1
        '
        MinLabel1.AutoSize = True
        MinLabel1.Location = New System.Drawing.Point(362, 66)
        MinLabel1.Name = "MinLabel1"
        MinLabel1.Size = New System.Drawing.Size(26, 13)
        MinLabel1.TabIndex = 6
        MinLabel1.Text = "min:"
        '
        'MinIsUserdefinedLabel1
        '
        MinIsUserdefinedLabel1.AutoSize = True
        MinIsUserdefinedLabel1.Location = New System.Drawing.Point(214, 70)
        MinIsUserdefinedLabel1.Name = "MinIsUserdefinedLabel1"
        MinIsUserdefinedLabel1.Size = New System.Drawing.Size(98, 13)
        MinIsUserdefinedLabel1.TabIndex = 8
        MinIsUserdefinedLabel1.Text = "Min Is Userdefined:"
        '
        'NLabel1
        '
        NLabel1.AutoSize = True
        NLabel1.Location = New System.Drawing.Point(110, 33)
        NLabel1.Name = "NLabel1"
        NLabel1.Size = New System.Drawing.Size(18, 13)
        NLabel1.TabIndex = 10
        NLabel1.Text = "N:"
        '
        'CurrentVariableLabel1
        '
        CurrentVariableLabel1.AutoSize = True
        CurrentVariableLabel1.Location = New System.Drawing.Point(13, 73)
        CurrentVariableLabel1.Name = "CurrentVariableLabel1"
        CurrentVariableLabel1.Size = New System.Drawing.Size(85, 13)
        CurrentVariableLabel1.TabIndex = 12
        CurrentVariableLabel1.Text = "Current Variable:"
        '
        'StatusLabel2
        '
        StatusLabel2.AutoSize = True
        StatusLabel2.Location = New System.Drawing.Point(162, 115)
        StatusLabel2.Name = "StatusLabel2"
        StatusLabel2.Size = New System.Drawing.Size(40, 13)
        StatusLabel2.TabIndex = 17
        StatusLabel2.Text = "Status:"
        '
        'IthetaLabel
        '
        IthetaLabel.AutoSize = True
        IthetaLabel.Location = New System.Drawing.Point(330, 110)
        IthetaLabel.Name = "IthetaLabel"
        IthetaLabel.Size = New System.Drawing.Size(34, 13)
        IthetaLabel.TabIndex = 18
        IthetaLabel.Text = "theta:"
        '
        'IthetaLabel1
        '
        IthetaLabel1.AutoSize = True
        IthetaLabel1.Location = New System.Drawing.Point(172, 172)
        IthetaLabel1.Name = "IthetaLabel1"
        IthetaLabel1.Size = New System.Drawing.Size(37, 13)
        IthetaLabel1.TabIndex = 26
        IthetaLabel1.Text = "Itheta:"
        '
        'TotalEnabledLabel
        '
        TotalEnabledLabel.AutoSize = True
        TotalEnabledLabel.Location = New System.Drawing.Point(206, 103)
        TotalEnabledLabel.Name = "TotalEnabledLabel"
        TotalEnabledLabel.Size = New System.Drawing.Size(99, 13)
        TotalEnabledLabel.TabIndex = 14
        TotalEnabledLabel.Text = "Show Total Forces:"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(465, 567)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Close"
        '
        'StripResultComboBox
        '
        Me.StripResultComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "Result", True))
        Me.StripResultComboBox.FormattingEnabled = True
        Me.StripResultComboBox.Location = New System.Drawing.Point(381, 54)
        Me.StripResultComboBox.Name = "StripResultComboBox"
        Me.StripResultComboBox.Size = New System.Drawing.Size(108, 21)
        Me.StripResultComboBox.TabIndex = 9
        '
        'StripsListBindingSource
        '
        Me.StripsListBindingSource.DataSource = GetType(Results.StripsList)
        '
        'EnabledCheckBox
        '
        Me.EnabledCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.StripsListBindingSource, "Enabled", True))
        Me.EnabledCheckBox.Location = New System.Drawing.Point(404, 18)
        Me.EnabledCheckBox.Name = "EnabledCheckBox"
        Me.EnabledCheckBox.Size = New System.Drawing.Size(32, 24)
        Me.EnabledCheckBox.TabIndex = 7
        '
        'Button
        '
        Me.Button.Location = New System.Drawing.Point(130, 21)
        Me.Button.Name = "Button"
        Me.Button.Size = New System.Drawing.Size(27, 26)
        Me.Button.TabIndex = 6
        Me.Button.Text = "X"
        Me.Button.UseVisualStyleBackColor = True
        '
        'NpointsTextBox
        '
        Me.NpointsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "Npoints", True))
        Me.NpointsTextBox.Location = New System.Drawing.Point(217, 52)
        Me.NpointsTextBox.Name = "NpointsTextBox"
        Me.NpointsTextBox.Size = New System.Drawing.Size(100, 20)
        Me.NpointsTextBox.TabIndex = 5
        '
        'IDTextBox1
        '
        Me.IDTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "ID", True))
        Me.IDTextBox1.Location = New System.Drawing.Point(217, 18)
        Me.IDTextBox1.Name = "IDTextBox1"
        Me.IDTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.IDTextBox1.TabIndex = 4
        '
        'StripsListBox
        '
        Me.StripsListBox.DataSource = Me.StripsListBindingSource
        Me.StripsListBox.DisplayMember = "ID"
        Me.StripsListBox.FormattingEnabled = True
        Me.StripsListBox.Location = New System.Drawing.Point(16, 21)
        Me.StripsListBox.Name = "StripsListBox"
        Me.StripsListBox.Size = New System.Drawing.Size(108, 95)
        Me.StripsListBox.TabIndex = 0
        Me.StripsListBox.ValueMember = "ID"
        '
        'StripsBox
        '
        Me.StripsBox.Controls.Add(Me.Button4)
        Me.StripsBox.Controls.Add(IthetaLabel)
        Me.StripsBox.Controls.Add(Me.IthetaTextBox)
        Me.StripsBox.Controls.Add(StatusLabel2)
        Me.StripsBox.Controls.Add(Me.StatusComboBox)
        Me.StripsBox.Controls.Add(Me.ExportButton)
        Me.StripsBox.Controls.Add(Me.TrackBar1)
        Me.StripsBox.Controls.Add(OrderedPairLabel1)
        Me.StripsBox.Controls.Add(Me.OrderedPairTextBox1)
        Me.StripsBox.Controls.Add(OrderedPairLabel)
        Me.StripsBox.Controls.Add(Me.OrderedPairTextBox)
        Me.StripsBox.Controls.Add(ResultLabel)
        Me.StripsBox.Controls.Add(Me.IDTextBox1)
        Me.StripsBox.Controls.Add(Me.StripResultComboBox)
        Me.StripsBox.Controls.Add(Me.StripsListBox)
        Me.StripsBox.Controls.Add(EnabledLabel)
        Me.StripsBox.Controls.Add(IDLabel1)
        Me.StripsBox.Controls.Add(Me.EnabledCheckBox)
        Me.StripsBox.Controls.Add(Me.NpointsTextBox)
        Me.StripsBox.Controls.Add(Me.Button)
        Me.StripsBox.Controls.Add(NpointsLabel)
        Me.StripsBox.Location = New System.Drawing.Point(12, 12)
        Me.StripsBox.Name = "StripsBox"
        Me.StripsBox.Size = New System.Drawing.Size(520, 200)
        Me.StripsBox.TabIndex = 2
        Me.StripsBox.TabStop = False
        Me.StripsBox.Text = "Strips"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(438, 107)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(63, 20)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Use Local"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'IthetaTextBox
        '
        Me.IthetaTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "Itheta", True))
        Me.IthetaTextBox.Location = New System.Drawing.Point(381, 107)
        Me.IthetaTextBox.Name = "IthetaTextBox"
        Me.IthetaTextBox.Size = New System.Drawing.Size(48, 20)
        Me.IthetaTextBox.TabIndex = 19
        '
        'StatusComboBox
        '
        Me.StatusComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "Status", True))
        Me.StatusComboBox.FormattingEnabled = True
        Me.StatusComboBox.Location = New System.Drawing.Point(216, 112)
        Me.StatusComboBox.Name = "StatusComboBox"
        Me.StatusComboBox.Size = New System.Drawing.Size(101, 21)
        Me.StatusComboBox.TabIndex = 18
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(442, 16)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(46, 22)
        Me.ExportButton.TabIndex = 17
        Me.ExportButton.Text = "Export"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.StripsListBindingSource, "maxordpixels", True))
        Me.TrackBar1.Location = New System.Drawing.Point(16, 149)
        Me.TrackBar1.Maximum = 600
        Me.TrackBar1.Minimum = 10
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(485, 45)
        Me.TrackBar1.SmallChange = 10
        Me.TrackBar1.TabIndex = 16
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.Value = 10
        '
        'OrderedPairTextBox1
        '
        Me.OrderedPairTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "StartOrderedPair", True))
        Me.OrderedPairTextBox1.Location = New System.Drawing.Point(217, 81)
        Me.OrderedPairTextBox1.Name = "OrderedPairTextBox1"
        Me.OrderedPairTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.OrderedPairTextBox1.TabIndex = 15
        '
        'OrderedPairTextBox
        '
        Me.OrderedPairTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.StripsListBindingSource, "EndOrderedPair", True))
        Me.OrderedPairTextBox.Location = New System.Drawing.Point(381, 81)
        Me.OrderedPairTextBox.Name = "OrderedPairTextBox"
        Me.OrderedPairTextBox.Size = New System.Drawing.Size(100, 20)
        Me.OrderedPairTextBox.TabIndex = 13
        '
        'ContoursBox
        '
        Me.ContoursBox.Controls.Add(IthetaLabel1)
        Me.ContoursBox.Controls.Add(Me.IthetaTextBox1)
        Me.ContoursBox.Controls.Add(Me.ExportContourButton)
        Me.ContoursBox.Controls.Add(EnabledLabel1)
        Me.ContoursBox.Controls.Add(Me.EnabledCheckBox1)
        Me.ContoursBox.Controls.Add(CurrentVariableLabel)
        Me.ContoursBox.Controls.Add(Me.ContourResultComboBox)
        Me.ContoursBox.Controls.Add(StatusLabel1)
        Me.ContoursBox.Controls.Add(Me.StatusTextBox1)
        Me.ContoursBox.Controls.Add(SpacingLabel)
        Me.ContoursBox.Controls.Add(Me.SpacingTextBox)
        Me.ContoursBox.Controls.Add(NLabel)
        Me.ContoursBox.Controls.Add(Me.NTextBox)
        Me.ContoursBox.Controls.Add(Me.Button1)
        Me.ContoursBox.Controls.Add(IDLabel)
        Me.ContoursBox.Controls.Add(Me.IDTextBox)
        Me.ContoursBox.Controls.Add(MaxIsUserdefinedLabel)
        Me.ContoursBox.Controls.Add(Me.MaxIsUserdefinedCheckBox)
        Me.ContoursBox.Controls.Add(MinIsUserdefinedLabel)
        Me.ContoursBox.Controls.Add(Me.MinIsUserdefinedCheckBox)
        Me.ContoursBox.Controls.Add(MinLabel)
        Me.ContoursBox.Controls.Add(Me.MinTextBox)
        Me.ContoursBox.Controls.Add(MaxLabel)
        Me.ContoursBox.Controls.Add(Me.ContoursListBox)
        Me.ContoursBox.Controls.Add(Me.MaxTextBox)
        Me.ContoursBox.Location = New System.Drawing.Point(14, 218)
        Me.ContoursBox.Name = "ContoursBox"
        Me.ContoursBox.Size = New System.Drawing.Size(516, 198)
        Me.ContoursBox.TabIndex = 3
        Me.ContoursBox.TabStop = False
        Me.ContoursBox.Text = "Contours"
        '
        'IthetaTextBox1
        '
        Me.IthetaTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "Itheta", True))
        Me.IthetaTextBox1.Location = New System.Drawing.Point(215, 169)
        Me.IthetaTextBox1.Name = "IthetaTextBox1"
        Me.IthetaTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.IthetaTextBox1.TabIndex = 27
        '
        'ContoursListBindingSource
        '
        Me.ContoursListBindingSource.DataSource = GetType(Results.Contour)
        '
        'ExportContourButton
        '
        Me.ExportContourButton.Location = New System.Drawing.Point(441, 15)
        Me.ExportContourButton.Name = "ExportContourButton"
        Me.ExportContourButton.Size = New System.Drawing.Size(54, 26)
        Me.ExportContourButton.TabIndex = 26
        Me.ExportContourButton.Text = "Export"
        Me.ExportContourButton.UseVisualStyleBackColor = True
        '
        'EnabledCheckBox1
        '
        Me.EnabledCheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ContoursListBindingSource, "Enabled", True))
        Me.EnabledCheckBox1.Location = New System.Drawing.Point(405, 17)
        Me.EnabledCheckBox1.Name = "EnabledCheckBox1"
        Me.EnabledCheckBox1.Size = New System.Drawing.Size(67, 24)
        Me.EnabledCheckBox1.TabIndex = 25
        '
        'ContourResultComboBox
        '
        Me.ContourResultComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "CurrentVariable", True))
        Me.ContourResultComboBox.FormattingEnabled = True
        Me.ContourResultComboBox.Location = New System.Drawing.Point(441, 137)
        Me.ContourResultComboBox.Name = "ContourResultComboBox"
        Me.ContourResultComboBox.Size = New System.Drawing.Size(53, 21)
        Me.ContourResultComboBox.TabIndex = 24
        '
        'StatusTextBox1
        '
        Me.StatusTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "Status", True))
        Me.StatusTextBox1.Enabled = False
        Me.StatusTextBox1.Location = New System.Drawing.Point(215, 140)
        Me.StatusTextBox1.Name = "StatusTextBox1"
        Me.StatusTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.StatusTextBox1.TabIndex = 23
        '
        'SpacingTextBox
        '
        Me.SpacingTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "Spacing", True))
        Me.SpacingTextBox.Location = New System.Drawing.Point(396, 53)
        Me.SpacingTextBox.Name = "SpacingTextBox"
        Me.SpacingTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SpacingTextBox.TabIndex = 22
        '
        'NTextBox
        '
        Me.NTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "N", True))
        Me.NTextBox.Location = New System.Drawing.Point(215, 53)
        Me.NTextBox.Name = "NTextBox"
        Me.NTextBox.Size = New System.Drawing.Size(100, 20)
        Me.NTextBox.TabIndex = 21
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(128, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 26)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'IDTextBox
        '
        Me.IDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "ID", True))
        Me.IDTextBox.Location = New System.Drawing.Point(215, 15)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(100, 20)
        Me.IDTextBox.TabIndex = 20
        '
        'MaxIsUserdefinedCheckBox
        '
        Me.MaxIsUserdefinedCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ContoursListBindingSource, "MaxIsUserdefined", True))
        Me.MaxIsUserdefinedCheckBox.Location = New System.Drawing.Point(287, 108)
        Me.MaxIsUserdefinedCheckBox.Name = "MaxIsUserdefinedCheckBox"
        Me.MaxIsUserdefinedCheckBox.Size = New System.Drawing.Size(21, 24)
        Me.MaxIsUserdefinedCheckBox.TabIndex = 12
        '
        'MinIsUserdefinedCheckBox
        '
        Me.MinIsUserdefinedCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ContoursListBindingSource, "MinIsUserdefined", True))
        Me.MinIsUserdefinedCheckBox.Location = New System.Drawing.Point(287, 82)
        Me.MinIsUserdefinedCheckBox.Name = "MinIsUserdefinedCheckBox"
        Me.MinIsUserdefinedCheckBox.Size = New System.Drawing.Size(17, 24)
        Me.MinIsUserdefinedCheckBox.TabIndex = 10
        '
        'MinTextBox
        '
        Me.MinTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "min", True))
        Me.MinTextBox.Location = New System.Drawing.Point(396, 84)
        Me.MinTextBox.Name = "MinTextBox"
        Me.MinTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MinTextBox.TabIndex = 7
        '
        'ContoursListBox
        '
        Me.ContoursListBox.DataSource = Me.ContoursListBindingSource
        Me.ContoursListBox.DisplayMember = "ID"
        Me.ContoursListBox.FormattingEnabled = True
        Me.ContoursListBox.Location = New System.Drawing.Point(14, 22)
        Me.ContoursListBox.Name = "ContoursListBox"
        Me.ContoursListBox.Size = New System.Drawing.Size(108, 134)
        Me.ContoursListBox.TabIndex = 0
        Me.ContoursListBox.ValueMember = "ID"
        '
        'MaxTextBox
        '
        Me.MaxTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ContoursListBindingSource, "max", True))
        Me.MaxTextBox.Location = New System.Drawing.Point(396, 110)
        Me.MaxTextBox.Name = "MaxTextBox"
        Me.MaxTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MaxTextBox.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(TotalEnabledLabel)
        Me.GroupBox1.Controls.Add(Me.TotalEnabledCheckBox)
        Me.GroupBox1.Controls.Add(CurrentVariableLabel1)
        Me.GroupBox1.Controls.Add(Me.ColumnResultComboBox)
        Me.GroupBox1.Controls.Add(NLabel1)
        Me.GroupBox1.Controls.Add(Me.NTextBox1)
        Me.GroupBox1.Controls.Add(MinIsUserdefinedLabel1)
        Me.GroupBox1.Controls.Add(Me.MinIsUserdefinedCheckBox1)
        Me.GroupBox1.Controls.Add(MinLabel1)
        Me.GroupBox1.Controls.Add(Me.MinTextBox1)
        Me.GroupBox1.Controls.Add(MaxIsUserdefinedLabel1)
        Me.GroupBox1.Controls.Add(Me.MaxIsUserdefinedCheckBox1)
        Me.GroupBox1.Controls.Add(MaxLabel1)
        Me.GroupBox1.Controls.Add(Me.MaxTextBox1)
        Me.GroupBox1.Controls.Add(EnabledLabel2)
        Me.GroupBox1.Controls.Add(Me.EnabledCheckBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 420)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 135)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Column Plot"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(66, 103)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(67, 24)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Refresh"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(424, 98)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 23)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Export"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TotalEnabledCheckBox
        '
        Me.TotalEnabledCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ColumnPlotBindingSource, "TotalEnabled", True))
        Me.TotalEnabledCheckBox.Location = New System.Drawing.Point(318, 98)
        Me.TotalEnabledCheckBox.Name = "TotalEnabledCheckBox"
        Me.TotalEnabledCheckBox.Size = New System.Drawing.Size(104, 24)
        Me.TotalEnabledCheckBox.TabIndex = 15
        '
        'ColumnPlotBindingSource
        '
        Me.ColumnPlotBindingSource.DataSource = GetType(Results.ColumnPlot)
        '
        'ColumnResultComboBox
        '
        Me.ColumnResultComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ColumnPlotBindingSource, "CurrentVariable", True))
        Me.ColumnResultComboBox.FormattingEnabled = True
        Me.ColumnResultComboBox.Location = New System.Drawing.Point(104, 70)
        Me.ColumnResultComboBox.Name = "ColumnResultComboBox"
        Me.ColumnResultComboBox.Size = New System.Drawing.Size(81, 21)
        Me.ColumnResultComboBox.TabIndex = 13
        '
        'NTextBox1
        '
        Me.NTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ColumnPlotBindingSource, "N", True))
        Me.NTextBox1.Location = New System.Drawing.Point(134, 30)
        Me.NTextBox1.Name = "NTextBox1"
        Me.NTextBox1.Size = New System.Drawing.Size(51, 20)
        Me.NTextBox1.TabIndex = 11
        '
        'MinIsUserdefinedCheckBox1
        '
        Me.MinIsUserdefinedCheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ColumnPlotBindingSource, "MinIsUserdefined", True))
        Me.MinIsUserdefinedCheckBox1.Location = New System.Drawing.Point(318, 65)
        Me.MinIsUserdefinedCheckBox1.Name = "MinIsUserdefinedCheckBox1"
        Me.MinIsUserdefinedCheckBox1.Size = New System.Drawing.Size(18, 24)
        Me.MinIsUserdefinedCheckBox1.TabIndex = 9
        '
        'MinTextBox1
        '
        Me.MinTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ColumnPlotBindingSource, "min", True))
        Me.MinTextBox1.Location = New System.Drawing.Point(394, 63)
        Me.MinTextBox1.Name = "MinTextBox1"
        Me.MinTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.MinTextBox1.TabIndex = 7
        '
        'MaxIsUserdefinedCheckBox1
        '
        Me.MaxIsUserdefinedCheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ColumnPlotBindingSource, "MaxIsUserdefined", True))
        Me.MaxIsUserdefinedCheckBox1.Location = New System.Drawing.Point(318, 23)
        Me.MaxIsUserdefinedCheckBox1.Name = "MaxIsUserdefinedCheckBox1"
        Me.MaxIsUserdefinedCheckBox1.Size = New System.Drawing.Size(28, 24)
        Me.MaxIsUserdefinedCheckBox1.TabIndex = 5
        '
        'MaxTextBox1
        '
        Me.MaxTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ColumnPlotBindingSource, "max", True))
        Me.MaxTextBox1.Location = New System.Drawing.Point(394, 23)
        Me.MaxTextBox1.Name = "MaxTextBox1"
        Me.MaxTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.MaxTextBox1.TabIndex = 3
        '
        'EnabledCheckBox2
        '
        Me.EnabledCheckBox2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ColumnPlotBindingSource, "Enabled", True))
        Me.EnabledCheckBox2.Location = New System.Drawing.Point(66, 25)
        Me.EnabledCheckBox2.Name = "EnabledCheckBox2"
        Me.EnabledCheckBox2.Size = New System.Drawing.Size(27, 24)
        Me.EnabledCheckBox2.TabIndex = 1
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "My.Application.Info.DirectoryPath & ""\PLPosthelp.chm"""
        '
        'Results_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 602)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ContoursBox)
        Me.Controls.Add(Me.StripsBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Results_Manager"
        Me.Opacity = 0.99R
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Results Manager"
        CType(Me.StripsListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StripsBox.ResumeLayout(False)
        Me.StripsBox.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContoursBox.ResumeLayout(False)
        Me.ContoursBox.PerformLayout()
        CType(Me.ContoursListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ColumnPlotBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents StripsListBox As System.Windows.Forms.ListBox
    Friend WithEvents StripsListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents IDTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents NpointsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button As System.Windows.Forms.Button
    Friend WithEvents EnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StripResultComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StripsBox As System.Windows.Forms.GroupBox
    Friend WithEvents ContoursBox As System.Windows.Forms.GroupBox
    Friend WithEvents MinIsUserdefinedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ContoursListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaxIsUserdefinedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ContoursListBox As System.Windows.Forms.ListBox
    Friend WithEvents SpacingTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ContourResultComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EnabledCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OrderedPairTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents OrderedPairTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents MaxIsUserdefinedCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnPlotBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MaxTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents EnabledCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents NTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents MinIsUserdefinedCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents MinTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ColumnResultComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents ExportContourButton As System.Windows.Forms.Button
    Friend WithEvents StatusComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents IthetaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IthetaTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TotalEnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
