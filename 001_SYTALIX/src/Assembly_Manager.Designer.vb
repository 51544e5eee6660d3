<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assembly_Manager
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
        Me.components = New System.ComponentModel.Container()
        Dim IDLabel As System.Windows.Forms.Label
        Dim CGOrderedPairLabel As System.Windows.Forms.Label
        Dim InertiaXLabel As System.Windows.Forms.Label
        Dim InertiaXYLabel As System.Windows.Forms.Label
        Dim InertiaYLabel As System.Windows.Forms.Label
        Dim AssemblycellsLabel As System.Windows.Forms.Label
        Dim AreaLabel As System.Windows.Forms.Label
        Dim FzLabel As System.Windows.Forms.Label
        Dim MxLabel As System.Windows.Forms.Label
        Dim MyLabel As System.Windows.Forms.Label
        Dim CGIsUserDefinedLabel As System.Windows.Forms.Label
        Dim InertiaXLLabel As System.Windows.Forms.Label
        Dim InertiaYLLabel As System.Windows.Forms.Label
        Dim InertiaXYLLabel As System.Windows.Forms.Label
        Dim MxLLabel As System.Windows.Forms.Label
        Dim MyLLabel As System.Windows.Forms.Label
        Dim FzLabel1 As System.Windows.Forms.Label
        Dim ThetaLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ResultsAssembliesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AddButton = New System.Windows.Forms.Button()
        Me.ResultsAssemblyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.IDTextBox = New System.Windows.Forms.TextBox()
        Me.CGOrderedPairTextBox = New System.Windows.Forms.TextBox()
        Me.InertiaXTextBox = New System.Windows.Forms.TextBox()
        Me.InertiaXYTextBox = New System.Windows.Forms.TextBox()
        Me.InertiaYTextBox = New System.Windows.Forms.TextBox()
        Me.AssemblycellsTextBox = New System.Windows.Forms.TextBox()
        Me.AreaTextBox = New System.Windows.Forms.TextBox()
        Me.FzTextBox = New System.Windows.Forms.TextBox()
        Me.MxTextBox = New System.Windows.Forms.TextBox()
        Me.MyTextBox = New System.Windows.Forms.TextBox()
        Me.CGIsUserDefinedCheckBox = New System.Windows.Forms.CheckBox()
        Me.InertiaXLTextBox = New System.Windows.Forms.TextBox()
        Me.InertiaYLTextBox = New System.Windows.Forms.TextBox()
        Me.InertiaXYLTextBox = New System.Windows.Forms.TextBox()
        Me.MxLTextBox = New System.Windows.Forms.TextBox()
        Me.MyLTextBox = New System.Windows.Forms.TextBox()
        Me.FzTextBox1 = New System.Windows.Forms.TextBox()
        Me.ThetaTextBox = New System.Windows.Forms.TextBox()
        Me.PrincipalButton = New System.Windows.Forms.Button()
        Me.ExportButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LoadButton = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ExportAllButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ResultsLoadAssembliesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.CellsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        IDLabel = New System.Windows.Forms.Label()
        CGOrderedPairLabel = New System.Windows.Forms.Label()
        InertiaXLabel = New System.Windows.Forms.Label()
        InertiaXYLabel = New System.Windows.Forms.Label()
        InertiaYLabel = New System.Windows.Forms.Label()
        AssemblycellsLabel = New System.Windows.Forms.Label()
        AreaLabel = New System.Windows.Forms.Label()
        FzLabel = New System.Windows.Forms.Label()
        MxLabel = New System.Windows.Forms.Label()
        MyLabel = New System.Windows.Forms.Label()
        CGIsUserDefinedLabel = New System.Windows.Forms.Label()
        InertiaXLLabel = New System.Windows.Forms.Label()
        InertiaYLLabel = New System.Windows.Forms.Label()
        InertiaXYLLabel = New System.Windows.Forms.Label()
        MxLLabel = New System.Windows.Forms.Label()
        MyLLabel = New System.Windows.Forms.Label()
        FzLabel1 = New System.Windows.Forms.Label()
        ThetaLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        CType(Me.ResultsAssembliesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultsAssemblyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ResultsLoadAssembliesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IDLabel
        '
        IDLabel.AutoSize = True
        IDLabel.Location = New System.Drawing.Point(251, 46)
        IDLabel.Name = "IDLabel"
        IDLabel.Size = New System.Drawing.Size(21, 13)
        IDLabel.TabIndex = 4
        IDLabel.Text = "ID:"
        '
        'CGOrderedPairLabel
        '
        CGOrderedPairLabel.AutoSize = True
        CGOrderedPairLabel.Location = New System.Drawing.Point(188, 131)
        CGOrderedPairLabel.Name = "CGOrderedPairLabel"
        CGOrderedPairLabel.Size = New System.Drawing.Size(84, 13)
        CGOrderedPairLabel.TabIndex = 5
        CGOrderedPairLabel.Text = "CGOrdered Pair:"
        '
        'InertiaXLabel
        '
        InertiaXLabel.AutoSize = True
        InertiaXLabel.Location = New System.Drawing.Point(223, 157)
        InertiaXLabel.Name = "InertiaXLabel"
        InertiaXLabel.Size = New System.Drawing.Size(49, 13)
        InertiaXLabel.TabIndex = 7
        InertiaXLabel.Text = "Inertia X:"
        '
        'InertiaXYLabel
        '
        InertiaXYLabel.AutoSize = True
        InertiaXYLabel.Location = New System.Drawing.Point(216, 183)
        InertiaXYLabel.Name = "InertiaXYLabel"
        InertiaXYLabel.Size = New System.Drawing.Size(56, 13)
        InertiaXYLabel.TabIndex = 9
        InertiaXYLabel.Text = "Inertia XY:"
        '
        'InertiaYLabel
        '
        InertiaYLabel.AutoSize = True
        InertiaYLabel.Location = New System.Drawing.Point(223, 209)
        InertiaYLabel.Name = "InertiaYLabel"
        InertiaYLabel.Size = New System.Drawing.Size(49, 13)
        InertiaYLabel.TabIndex = 11
        InertiaYLabel.Text = "Inertia Y:"
        '
        'AssemblycellsLabel
        '
        AssemblycellsLabel.AutoSize = True
        AssemblycellsLabel.Location = New System.Drawing.Point(12, 180)
        AssemblycellsLabel.Name = "AssemblycellsLabel"
        AssemblycellsLabel.Size = New System.Drawing.Size(75, 13)
        AssemblycellsLabel.TabIndex = 13
        AssemblycellsLabel.Text = "Assemblycells:"
        '
        'AreaLabel
        '
        AreaLabel.AutoSize = True
        AreaLabel.Location = New System.Drawing.Point(240, 72)
        AreaLabel.Name = "AreaLabel"
        AreaLabel.Size = New System.Drawing.Size(32, 13)
        AreaLabel.TabIndex = 15
        AreaLabel.Text = "Area:"
        '
        'FzLabel
        '
        FzLabel.AutoSize = True
        FzLabel.Location = New System.Drawing.Point(249, 236)
        FzLabel.Name = "FzLabel"
        FzLabel.Size = New System.Drawing.Size(21, 13)
        FzLabel.TabIndex = 17
        FzLabel.Text = "Fz:"
        '
        'MxLabel
        '
        MxLabel.AutoSize = True
        MxLabel.Location = New System.Drawing.Point(246, 262)
        MxLabel.Name = "MxLabel"
        MxLabel.Size = New System.Drawing.Size(24, 13)
        MxLabel.TabIndex = 19
        MxLabel.Text = "Mx:"
        '
        'MyLabel
        '
        MyLabel.AutoSize = True
        MyLabel.Location = New System.Drawing.Point(246, 288)
        MyLabel.Name = "MyLabel"
        MyLabel.Size = New System.Drawing.Size(24, 13)
        MyLabel.TabIndex = 21
        MyLabel.Text = "My:"
        '
        'CGIsUserDefinedLabel
        '
        CGIsUserDefinedLabel.AutoSize = True
        CGIsUserDefinedLabel.Location = New System.Drawing.Point(198, 105)
        CGIsUserDefinedLabel.Name = "CGIsUserDefinedLabel"
        CGIsUserDefinedLabel.Size = New System.Drawing.Size(98, 13)
        CGIsUserDefinedLabel.TabIndex = 23
        CGIsUserDefinedLabel.Text = "CGIs User Defined:"
        '
        'InertiaXLLabel
        '
        InertiaXLLabel.AutoSize = True
        InertiaXLLabel.Location = New System.Drawing.Point(419, 157)
        InertiaXLLabel.Name = "InertiaXLLabel"
        InertiaXLLabel.Size = New System.Drawing.Size(55, 13)
        InertiaXLLabel.TabIndex = 25
        InertiaXLLabel.Text = "Inertia XL:"
        '
        'InertiaYLLabel
        '
        InertiaYLLabel.AutoSize = True
        InertiaYLLabel.Location = New System.Drawing.Point(419, 209)
        InertiaYLLabel.Name = "InertiaYLLabel"
        InertiaYLLabel.Size = New System.Drawing.Size(55, 13)
        InertiaYLLabel.TabIndex = 27
        InertiaYLLabel.Text = "Inertia YL:"
        '
        'InertiaXYLLabel
        '
        InertiaXYLLabel.AutoSize = True
        InertiaXYLLabel.Location = New System.Drawing.Point(412, 183)
        InertiaXYLLabel.Name = "InertiaXYLLabel"
        InertiaXYLLabel.Size = New System.Drawing.Size(62, 13)
        InertiaXYLLabel.TabIndex = 29
        InertiaXYLLabel.Text = "Inertia XYL:"
        '
        'MxLLabel
        '
        MxLLabel.AutoSize = True
        MxLLabel.Location = New System.Drawing.Point(441, 261)
        MxLLabel.Name = "MxLLabel"
        MxLLabel.Size = New System.Drawing.Size(33, 13)
        MxLLabel.TabIndex = 31
        MxLLabel.Text = "Mx L:"
        '
        'MyLLabel
        '
        MyLLabel.AutoSize = True
        MyLLabel.Location = New System.Drawing.Point(441, 287)
        MyLLabel.Name = "MyLLabel"
        MyLLabel.Size = New System.Drawing.Size(33, 13)
        MyLLabel.TabIndex = 33
        MyLLabel.Text = "My L:"
        '
        'FzLabel1
        '
        FzLabel1.AutoSize = True
        FzLabel1.Location = New System.Drawing.Point(453, 235)
        FzLabel1.Name = "FzLabel1"
        FzLabel1.Size = New System.Drawing.Size(21, 13)
        FzLabel1.TabIndex = 35
        FzLabel1.Text = "Fz:"
        '
        'ThetaLabel
        '
        ThetaLabel.AutoSize = True
        ThetaLabel.Location = New System.Drawing.Point(436, 75)
        ThetaLabel.Name = "ThetaLabel"
        ThetaLabel.Size = New System.Drawing.Size(38, 13)
        ThetaLabel.TabIndex = 37
        ThetaLabel.Text = "Theta:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(323, 100)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(24, 13)
        Label1.TabIndex = 50
        Label1.Text = "My:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(326, 48)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(21, 13)
        Label2.TabIndex = 46
        Label2.Text = "Fz:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(323, 74)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(24, 13)
        Label3.TabIndex = 48
        Label3.Text = "Mx:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(326, 22)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(21, 13)
        Label4.TabIndex = 46
        Label4.Text = "ID:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(164, 16)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(75, 13)
        Label5.TabIndex = 13
        Label5.Text = "Assemblycells:"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(487, 404)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(93, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'ListBox1
        '
        Me.ListBox1.DataSource = Me.ResultsAssembliesBindingSource
        Me.ListBox1.DisplayMember = "ID"
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 43)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(140, 134)
        Me.ListBox1.TabIndex = 1
        '
        'ResultsAssembliesBindingSource
        '
        Me.ResultsAssembliesBindingSource.DataSource = GetType(SYTALIX.Results.ResultsAssemblies)
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(12, 17)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(55, 20)
        Me.AddButton.TabIndex = 2
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'ResultsAssemblyBindingSource
        '
        Me.ResultsAssemblyBindingSource.DataSource = GetType(SYTALIX.Results.ResultsAssembly)
        '
        'IDTextBox
        '
        Me.IDTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "ID", True))
        Me.IDTextBox.Location = New System.Drawing.Point(278, 43)
        Me.IDTextBox.Name = "IDTextBox"
        Me.IDTextBox.Size = New System.Drawing.Size(100, 20)
        Me.IDTextBox.TabIndex = 5
        '
        'CGOrderedPairTextBox
        '
        Me.CGOrderedPairTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.ResultsAssemblyBindingSource, "CGIsUserDefined", True))
        Me.CGOrderedPairTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "CGOrderedPair", True))
        Me.CGOrderedPairTextBox.Location = New System.Drawing.Point(278, 128)
        Me.CGOrderedPairTextBox.Name = "CGOrderedPairTextBox"
        Me.CGOrderedPairTextBox.Size = New System.Drawing.Size(100, 20)
        Me.CGOrderedPairTextBox.TabIndex = 6
        '
        'InertiaXTextBox
        '
        Me.InertiaXTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "InertiaX", True))
        Me.InertiaXTextBox.Location = New System.Drawing.Point(278, 154)
        Me.InertiaXTextBox.Name = "InertiaXTextBox"
        Me.InertiaXTextBox.Size = New System.Drawing.Size(100, 20)
        Me.InertiaXTextBox.TabIndex = 8
        '
        'InertiaXYTextBox
        '
        Me.InertiaXYTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "InertiaXY", True))
        Me.InertiaXYTextBox.Location = New System.Drawing.Point(278, 180)
        Me.InertiaXYTextBox.Name = "InertiaXYTextBox"
        Me.InertiaXYTextBox.Size = New System.Drawing.Size(100, 20)
        Me.InertiaXYTextBox.TabIndex = 10
        '
        'InertiaYTextBox
        '
        Me.InertiaYTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "InertiaY", True))
        Me.InertiaYTextBox.Location = New System.Drawing.Point(278, 206)
        Me.InertiaYTextBox.Name = "InertiaYTextBox"
        Me.InertiaYTextBox.Size = New System.Drawing.Size(100, 20)
        Me.InertiaYTextBox.TabIndex = 12
        '
        'AssemblycellsTextBox
        '
        Me.AssemblycellsTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "Assemblycells", True))
        Me.AssemblycellsTextBox.Location = New System.Drawing.Point(11, 196)
        Me.AssemblycellsTextBox.Multiline = True
        Me.AssemblycellsTextBox.Name = "AssemblycellsTextBox"
        Me.AssemblycellsTextBox.Size = New System.Drawing.Size(141, 114)
        Me.AssemblycellsTextBox.TabIndex = 14
        '
        'AreaTextBox
        '
        Me.AreaTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "Area", True))
        Me.AreaTextBox.Location = New System.Drawing.Point(278, 69)
        Me.AreaTextBox.Name = "AreaTextBox"
        Me.AreaTextBox.Size = New System.Drawing.Size(100, 20)
        Me.AreaTextBox.TabIndex = 16
        '
        'FzTextBox
        '
        Me.FzTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "Fz", True))
        Me.FzTextBox.Location = New System.Drawing.Point(276, 233)
        Me.FzTextBox.Name = "FzTextBox"
        Me.FzTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FzTextBox.TabIndex = 18
        '
        'MxTextBox
        '
        Me.MxTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "Mx", True))
        Me.MxTextBox.Location = New System.Drawing.Point(276, 259)
        Me.MxTextBox.Name = "MxTextBox"
        Me.MxTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MxTextBox.TabIndex = 20
        '
        'MyTextBox
        '
        Me.MyTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "My", True))
        Me.MyTextBox.Location = New System.Drawing.Point(276, 285)
        Me.MyTextBox.Name = "MyTextBox"
        Me.MyTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MyTextBox.TabIndex = 22
        '
        'CGIsUserDefinedCheckBox
        '
        Me.CGIsUserDefinedCheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.ResultsAssemblyBindingSource, "CGIsUserDefined", True))
        Me.CGIsUserDefinedCheckBox.Location = New System.Drawing.Point(313, 100)
        Me.CGIsUserDefinedCheckBox.Name = "CGIsUserDefinedCheckBox"
        Me.CGIsUserDefinedCheckBox.Size = New System.Drawing.Size(69, 24)
        Me.CGIsUserDefinedCheckBox.TabIndex = 24
        '
        'InertiaXLTextBox
        '
        Me.InertiaXLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "InertiaXL", True))
        Me.InertiaXLTextBox.Location = New System.Drawing.Point(480, 154)
        Me.InertiaXLTextBox.Name = "InertiaXLTextBox"
        Me.InertiaXLTextBox.Size = New System.Drawing.Size(100, 20)
        Me.InertiaXLTextBox.TabIndex = 26
        '
        'InertiaYLTextBox
        '
        Me.InertiaYLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "InertiaYL", True))
        Me.InertiaYLTextBox.Location = New System.Drawing.Point(480, 206)
        Me.InertiaYLTextBox.Name = "InertiaYLTextBox"
        Me.InertiaYLTextBox.Size = New System.Drawing.Size(100, 20)
        Me.InertiaYLTextBox.TabIndex = 28
        '
        'InertiaXYLTextBox
        '
        Me.InertiaXYLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "InertiaXYL", True))
        Me.InertiaXYLTextBox.Location = New System.Drawing.Point(480, 180)
        Me.InertiaXYLTextBox.Name = "InertiaXYLTextBox"
        Me.InertiaXYLTextBox.Size = New System.Drawing.Size(100, 20)
        Me.InertiaXYLTextBox.TabIndex = 30
        '
        'MxLTextBox
        '
        Me.MxLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "MxL", True))
        Me.MxLTextBox.Location = New System.Drawing.Point(480, 258)
        Me.MxLTextBox.Name = "MxLTextBox"
        Me.MxLTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MxLTextBox.TabIndex = 32
        '
        'MyLTextBox
        '
        Me.MyLTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "MyL", True))
        Me.MyLTextBox.Location = New System.Drawing.Point(480, 284)
        Me.MyLTextBox.Name = "MyLTextBox"
        Me.MyLTextBox.Size = New System.Drawing.Size(100, 20)
        Me.MyLTextBox.TabIndex = 34
        '
        'FzTextBox1
        '
        Me.FzTextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "Fz", True))
        Me.FzTextBox1.Location = New System.Drawing.Point(480, 232)
        Me.FzTextBox1.Name = "FzTextBox1"
        Me.FzTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.FzTextBox1.TabIndex = 36
        '
        'ThetaTextBox
        '
        Me.ThetaTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsAssemblyBindingSource, "Theta", True))
        Me.ThetaTextBox.Location = New System.Drawing.Point(480, 72)
        Me.ThetaTextBox.Name = "ThetaTextBox"
        Me.ThetaTextBox.Size = New System.Drawing.Size(100, 20)
        Me.ThetaTextBox.TabIndex = 38
        '
        'PrincipalButton
        '
        Me.PrincipalButton.Location = New System.Drawing.Point(480, 105)
        Me.PrincipalButton.Name = "PrincipalButton"
        Me.PrincipalButton.Size = New System.Drawing.Size(82, 27)
        Me.PrincipalButton.TabIndex = 39
        Me.PrincipalButton.Text = "Use Principal"
        Me.PrincipalButton.UseVisualStyleBackColor = True
        '
        'ExportButton
        '
        Me.ExportButton.Location = New System.Drawing.Point(482, 43)
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(79, 23)
        Me.ExportButton.TabIndex = 40
        Me.ExportButton.Text = "Export"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteButton.Location = New System.Drawing.Point(158, 40)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(34, 23)
        Me.DeleteButton.TabIndex = 41
        Me.DeleteButton.Text = "X"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'LoadButton
        '
        Me.LoadButton.Location = New System.Drawing.Point(487, 351)
        Me.LoadButton.Name = "LoadButton"
        Me.LoadButton.Size = New System.Drawing.Size(93, 20)
        Me.LoadButton.TabIndex = 42
        Me.LoadButton.Text = "Load"
        Me.LoadButton.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ExportAllButton
        '
        Me.ExportAllButton.Location = New System.Drawing.Point(487, 377)
        Me.ExportAllButton.Name = "ExportAllButton"
        Me.ExportAllButton.Size = New System.Drawing.Size(93, 21)
        Me.ExportAllButton.TabIndex = 43
        Me.ExportAllButton.Text = "Export All"
        Me.ExportAllButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FzTextBox)
        Me.GroupBox1.Controls.Add(MyLabel)
        Me.GroupBox1.Controls.Add(FzLabel)
        Me.GroupBox1.Controls.Add(Me.MyTextBox)
        Me.GroupBox1.Controls.Add(Me.MxTextBox)
        Me.GroupBox1.Controls.Add(MxLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(595, 319)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Support cells"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.ListBox2)
        Me.GroupBox2.Controls.Add(Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Label2)
        Me.GroupBox2.Controls.Add(Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 327)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 169)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Load cells"
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsLoadAssembliesBindingSource, "Fz", True))
        Me.TextBox1.Location = New System.Drawing.Point(353, 45)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 47
        '
        'ResultsLoadAssembliesBindingSource
        '
        Me.ResultsLoadAssembliesBindingSource.DataSource = GetType(SYTALIX.Results.ResultsLoadAssemblies)
        '
        'TextBox4
        '
        Me.TextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsLoadAssembliesBindingSource, "ID", True))
        Me.TextBox4.Location = New System.Drawing.Point(353, 19)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 47
        '
        'CellsBindingSource
        '
        Me.CellsBindingSource.DataMember = "Cells"
        Me.CellsBindingSource.DataSource = Me.ResultsLoadAssembliesBindingSource
        '
        'ListBox2
        '
        Me.ListBox2.DataSource = Me.ResultsLoadAssembliesBindingSource
        Me.ListBox2.DisplayMember = "ID"
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(11, 19)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(140, 134)
        Me.ListBox2.TabIndex = 15
        '
        'TextBox2
        '
        Me.TextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsLoadAssembliesBindingSource, "Myy", True))
        Me.TextBox2.Location = New System.Drawing.Point(353, 97)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 51
        '
        'TextBox3
        '
        Me.TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsLoadAssembliesBindingSource, "Mx", True))
        Me.TextBox3.Location = New System.Drawing.Point(353, 71)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 49
        '
        'TextBox5
        '
        Me.TextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.ResultsLoadAssembliesBindingSource, "AssemblyCells", True))
        Me.TextBox5.Location = New System.Drawing.Point(167, 39)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(141, 114)
        Me.TextBox5.TabIndex = 46
        '
        'Assembly_Manager
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 501)
        Me.Controls.Add(Me.LoadButton)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ExportAllButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.ExportButton)
        Me.Controls.Add(Me.PrincipalButton)
        Me.Controls.Add(ThetaLabel)
        Me.Controls.Add(Me.ThetaTextBox)
        Me.Controls.Add(FzLabel1)
        Me.Controls.Add(Me.FzTextBox1)
        Me.Controls.Add(MyLLabel)
        Me.Controls.Add(Me.MyLTextBox)
        Me.Controls.Add(MxLLabel)
        Me.Controls.Add(Me.MxLTextBox)
        Me.Controls.Add(InertiaXYLLabel)
        Me.Controls.Add(Me.InertiaXYLTextBox)
        Me.Controls.Add(InertiaYLLabel)
        Me.Controls.Add(Me.InertiaYLTextBox)
        Me.Controls.Add(InertiaXLLabel)
        Me.Controls.Add(Me.InertiaXLTextBox)
        Me.Controls.Add(CGIsUserDefinedLabel)
        Me.Controls.Add(Me.CGIsUserDefinedCheckBox)
        Me.Controls.Add(AreaLabel)
        Me.Controls.Add(Me.AreaTextBox)
        Me.Controls.Add(AssemblycellsLabel)
        Me.Controls.Add(Me.AssemblycellsTextBox)
        Me.Controls.Add(InertiaYLabel)
        Me.Controls.Add(Me.InertiaYTextBox)
        Me.Controls.Add(InertiaXYLabel)
        Me.Controls.Add(Me.InertiaXYTextBox)
        Me.Controls.Add(InertiaXLabel)
        Me.Controls.Add(Me.InertiaXTextBox)
        Me.Controls.Add(CGOrderedPairLabel)
        Me.Controls.Add(Me.CGOrderedPairTextBox)
        Me.Controls.Add(IDLabel)
        Me.Controls.Add(Me.IDTextBox)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Assembly_Manager"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assembly Manager"
        CType(Me.ResultsAssembliesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultsAssemblyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ResultsLoadAssembliesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents ResultsAssemblyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents IDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ResultsAssembliesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CGOrderedPairTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InertiaXTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InertiaXYTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InertiaYTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AssemblycellsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AreaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FzTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CGIsUserDefinedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents InertiaXLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InertiaYLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents InertiaXYLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MxLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MyLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FzTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ThetaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PrincipalButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents LoadButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ExportAllButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ResultsLoadAssembliesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CellsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
End Class
