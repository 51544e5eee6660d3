<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Punching_check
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
        Dim Label13 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Me.PunchingAssembliesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.EnvelopeListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LoadCasesListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.DesignMaterialListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Label13 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        CType(Me.PunchingAssembliesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EnvelopeListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoadCasesListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DesignMaterialListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Location = New System.Drawing.Point(6, 23)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(102, 13)
        Label13.TabIndex = 81
        Label13.Text = "Critical Shear stress:"
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "SafeMessage", True))
        Label15.Location = New System.Drawing.Point(6, 80)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(50, 13)
        Label15.TabIndex = 85
        Label15.Text = "UNSAFE"
        '
        'PunchingAssembliesBindingSource
        '
        Me.PunchingAssembliesBindingSource.DataSource = GetType(SYTALIX.Results.PunchingAssemblies)
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Location = New System.Drawing.Point(6, 50)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(74, 13)
        Label16.TabIndex = 86
        Label16.Text = "Capacity ratio:"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(6, 97)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(74, 13)
        Label10.TabIndex = 90
        Label10.Text = "Capacity ratio:"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(6, 22)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(107, 39)
        Label18.TabIndex = 92
        Label18.Text = "Reduction factor for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "non-linearity effect in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BE-results:"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Location = New System.Drawing.Point(6, 71)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(102, 13)
        Label17.TabIndex = 94
        Label17.Text = "Critical Shear stress:"
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "SafeMessage2", True))
        Label19.Location = New System.Drawing.Point(6, 121)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(50, 13)
        Label19.TabIndex = 95
        Label19.Text = "UNSAFE"
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(6, 97)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(22, 13)
        Label25.TabIndex = 88
        Label25.Text = "b1:"
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(6, 121)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(22, 13)
        Label26.TabIndex = 90
        Label26.Text = "b2:"
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(6, 107)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(136, 13)
        Label23.TabIndex = 137
        Label23.Text = "Reinforcement ratio in dir-2:"
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(6, 64)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(136, 13)
        Label22.TabIndex = 135
        Label22.Text = "Reinforcement ratio in dir-1:"
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(6, 18)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(118, 13)
        Label21.TabIndex = 133
        Label21.Text = "Axial stress in concrete:"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(6, 176)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(64, 26)
        Label11.TabIndex = 129
        Label11.Text = "Spacing for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "BE solution:"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(6, 217)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(53, 26)
        Label8.TabIndex = 113
        Label8.Text = "Column " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "condition:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(6, 194)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(37, 13)
        Label6.TabIndex = 109
        Label6.Text = "Alpha:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(6, 168)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(16, 13)
        Label7.TabIndex = 111
        Label7.Text = "d:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(6, 223)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(21, 13)
        Label4.TabIndex = 102
        Label4.Text = "ID:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(6, 70)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(32, 13)
        Label1.TabIndex = 107
        Label1.Text = "Beta:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(6, 18)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(16, 13)
        Label2.TabIndex = 101
        Label2.Text = "a:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(6, 44)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(16, 13)
        Label3.TabIndex = 105
        Label3.Text = "b:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(6, 142)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(23, 13)
        Label5.TabIndex = 121
        Label5.Text = "Bo:"
        '
        'ListBox2
        '
        Me.ListBox2.DataSource = Me.PunchingAssembliesBindingSource
        Me.ListBox2.DisplayMember = "Name"
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(12, 25)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(138, 199)
        Me.ListBox2.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(71, 28)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(924, 263)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(73, 28)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'EnvelopeListBindingSource
        '
        Me.EnvelopeListBindingSource.DataSource = GetType(SYTALIX.Results.EnvelopeList)
        '
        'LoadCasesListBindingSource
        '
        Me.LoadCasesListBindingSource.DataSource = GetType(SYTALIX.Results.LoadCasesList)
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(625, 229)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(154, 28)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "Solve critical sections"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(625, 263)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(154, 28)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "Check punching"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Qcritical", True))
        Me.TextBox9.Enabled = False
        Me.TextBox9.Location = New System.Drawing.Point(119, 20)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(83, 20)
        Me.TextBox9.TabIndex = 82
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Label16)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Label15)
        Me.GroupBox2.Controls.Add(Label13)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Location = New System.Drawing.Point(783, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(214, 106)
        Me.GroupBox2.TabIndex = 83
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Unbalanced critical shear stresses"
        '
        'TextBox11
        '
        Me.TextBox11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Qratio", True))
        Me.TextBox11.Enabled = False
        Me.TextBox11.Location = New System.Drawing.Point(119, 45)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(83, 20)
        Me.TextBox11.TabIndex = 87
        '
        'TextBox14
        '
        Me.TextBox14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "BERedFact", True))
        Me.TextBox14.Location = New System.Drawing.Point(119, 32)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(83, 20)
        Me.TextBox14.TabIndex = 93
        '
        'TextBox12
        '
        Me.TextBox12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Qratio2", True))
        Me.TextBox12.Enabled = False
        Me.TextBox12.Location = New System.Drawing.Point(119, 94)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(83, 20)
        Me.TextBox12.TabIndex = 91
        '
        'TextBox13
        '
        Me.TextBox13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "QcriticalBE", True))
        Me.TextBox13.Enabled = False
        Me.TextBox13.Location = New System.Drawing.Point(119, 68)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(83, 20)
        Me.TextBox13.TabIndex = 89
        '
        'TextBox10
        '
        Me.TextBox10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Qallowable", True))
        Me.TextBox10.Enabled = False
        Me.TextBox10.Location = New System.Drawing.Point(9, 22)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(83, 20)
        Me.TextBox10.TabIndex = 84
        '
        'ComboBox4
        '
        Me.ComboBox4.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.PunchingAssembliesBindingSource, "Material", True))
        Me.ComboBox4.DataSource = Me.DesignMaterialListBindingSource
        Me.ComboBox4.DisplayMember = "MatName"
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(76, 44)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox4.TabIndex = 85
        Me.ComboBox4.ValueMember = "MatName"
        '
        'DesignMaterialListBindingSource
        '
        Me.DesignMaterialListBindingSource.DataSource = GetType(SYTALIX.Results.DesignMaterialList)
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 13)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "Material:"
        '
        'Button7
        '
        Me.Button7.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(148, 94)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 20)
        Me.Button7.TabIndex = 87
        Me.Button7.Text = "Draw b1"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox18
        '
        Me.TextBox18.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "B1", True))
        Me.TextBox18.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.TextBox18.Location = New System.Drawing.Point(42, 94)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(100, 20)
        Me.TextBox18.TabIndex = 86
        '
        'TextBox19
        '
        Me.TextBox19.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "B2", True))
        Me.TextBox19.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.TextBox19.Location = New System.Drawing.Point(42, 118)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(100, 20)
        Me.TextBox19.TabIndex = 89
        '
        'Button8
        '
        Me.Button8.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(148, 117)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 20)
        Me.Button8.TabIndex = 91
        Me.Button8.Text = "Draw b2"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox17
        '
        Me.TextBox17.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Ro2", True))
        Me.TextBox17.Enabled = False
        Me.TextBox17.Location = New System.Drawing.Point(9, 125)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(83, 20)
        Me.TextBox17.TabIndex = 136
        '
        'TextBox16
        '
        Me.TextBox16.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Ro1", True))
        Me.TextBox16.Enabled = False
        Me.TextBox16.Location = New System.Drawing.Point(9, 80)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(83, 20)
        Me.TextBox16.TabIndex = 134
        '
        'TextBox15
        '
        Me.TextBox15.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "SAxial", True))
        Me.TextBox15.Enabled = False
        Me.TextBox15.Location = New System.Drawing.Point(9, 34)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(83, 20)
        Me.TextBox15.TabIndex = 132
        '
        'TextBox8
        '
        Me.TextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Spacing", True))
        Me.TextBox8.Location = New System.Drawing.Point(76, 179)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(83, 20)
        Me.TextBox8.TabIndex = 130
        '
        'ComboBox6
        '
        Me.ComboBox6.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.PunchingAssembliesBindingSource, "Envelopee", True))
        Me.ComboBox6.DataSource = Me.EnvelopeListBindingSource
        Me.ComboBox6.DisplayMember = "Name"
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(77, 153)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox6.TabIndex = 127
        Me.ComboBox6.ValueMember = "Name"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.CheckBox3.Location = New System.Drawing.Point(148, 72)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox3.TabIndex = 120
        Me.CheckBox3.Text = "Beta user defined."
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ComboBox5
        '
        Me.ComboBox5.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.PunchingAssembliesBindingSource, "LC", True))
        Me.ComboBox5.DataSource = Me.LoadCasesListBindingSource
        Me.ComboBox5.DisplayMember = "Name"
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(77, 104)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox5.TabIndex = 128
        Me.ComboBox5.ValueMember = "Name"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(148, 19)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 34)
        Me.Button4.TabIndex = 119
        Me.Button4.Text = "Draw primary critical section"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "canCalcProps", True))
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(148, 167)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 32)
        Me.Button2.TabIndex = 118
        Me.Button2.Text = "Reset properties"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(7, 156)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 13)
        Me.Label36.TabIndex = 126
        Me.Label36.Text = "Envelope:"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.PunchingAssembliesBindingSource, "CheckMode", True))
        Me.CheckBox4.Location = New System.Drawing.Point(10, 20)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox4.TabIndex = 124
        Me.CheckBox4.Text = "Solve BE solution."
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.PunchingAssembliesBindingSource, "IsEnvelopeDesign", True))
        Me.CheckBox5.Location = New System.Drawing.Point(9, 131)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox5.TabIndex = 123
        Me.CheckBox5.Text = "Envelope design."
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.PunchingAssembliesBindingSource, "Type", True))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Interior", "Exterior - X", "Exterior - Y", "Corner"})
        Me.ComboBox1.Location = New System.Drawing.Point(65, 222)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(77, 21)
        Me.ComboBox1.TabIndex = 116
        '
        'TextBox5
        '
        Me.TextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Alpha", True))
        Me.TextBox5.Location = New System.Drawing.Point(42, 194)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 20)
        Me.TextBox5.TabIndex = 110
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 26)
        Me.Label12.TabIndex = 125
        Me.Label12.Text = "Load case" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/combination:"
        '
        'TextBox7
        '
        Me.TextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "D", True))
        Me.TextBox7.Location = New System.Drawing.Point(42, 168)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 20)
        Me.TextBox7.TabIndex = 112
        '
        'ComboBox2
        '
        Me.ComboBox2.DataSource = Me.PunchingAssembliesBindingSource
        Me.ComboBox2.DisplayMember = "Status"
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(76, 74)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(83, 21)
        Me.ComboBox2.TabIndex = 122
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "a", True))
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.TextBox1.Location = New System.Drawing.Point(42, 18)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 104
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Status:"
        '
        'TextBox4
        '
        Me.TextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Name", True))
        Me.TextBox4.Location = New System.Drawing.Point(33, 220)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 103
        '
        'TextBox2
        '
        Me.TextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Beta", True))
        Me.TextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.TextBox2.Location = New System.Drawing.Point(42, 70)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 108
        '
        'TextBox3
        '
        Me.TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "b", True))
        Me.TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBetaUser", True))
        Me.TextBox3.Location = New System.Drawing.Point(42, 44)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 20)
        Me.TextBox3.TabIndex = 106
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.TextBox18)
        Me.GroupBox1.Controls.Add(Label25)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Label8)
        Me.GroupBox1.Controls.Add(Me.TextBox19)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Label26)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Label7)
        Me.GroupBox1.Location = New System.Drawing.Point(167, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 284)
        Me.GroupBox1.TabIndex = 138
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Critical section properties"
        '
        'TextBox6
        '
        Me.TextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "Bo", True))
        Me.TextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.PunchingAssembliesBindingSource, "IsBoUser", True))
        Me.TextBox6.Location = New System.Drawing.Point(42, 142)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 20)
        Me.TextBox6.TabIndex = 122
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.PunchingAssembliesBindingSource, "IsBoUser", True))
        Me.CheckBox2.Location = New System.Drawing.Point(148, 145)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox2.TabIndex = 123
        Me.CheckBox2.Text = "Bo user defined."
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(148, 204)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 32)
        Me.Button9.TabIndex = 118
        Me.Button9.Text = "Refresh"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Label4)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(155, 284)
        Me.GroupBox3.TabIndex = 139
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Punching assemblies"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(81, 246)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(63, 28)
        Me.Button11.TabIndex = 144
        Me.Button11.Text = "Remove"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox20)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.ComboBox4)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.ComboBox2)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.CheckBox5)
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.TextBox8)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Label11)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.ComboBox6)
        Me.GroupBox4.Location = New System.Drawing.Point(443, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(176, 284)
        Me.GroupBox4.TabIndex = 140
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "BE analysis properties"
        '
        'TextBox20
        '
        Me.TextBox20.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.PunchingAssembliesBindingSource, "DistFactor", True))
        Me.TextBox20.Location = New System.Drawing.Point(76, 211)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(83, 20)
        Me.TextBox20.TabIndex = 133
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 39)
        Me.Label14.TabIndex = 132
        Me.Label14.Text = "Distance of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "secondary " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "critical section:"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(6, 249)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(164, 31)
        Me.Button10.TabIndex = 131
        Me.Button10.Text = "Draw secondary critical section"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Label21)
        Me.GroupBox5.Controls.Add(Me.TextBox15)
        Me.GroupBox5.Controls.Add(Me.TextBox16)
        Me.GroupBox5.Controls.Add(Label23)
        Me.GroupBox5.Controls.Add(Me.TextBox17)
        Me.GroupBox5.Controls.Add(Label22)
        Me.GroupBox5.Location = New System.Drawing.Point(625, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(154, 159)
        Me.GroupBox5.TabIndex = 141
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Special items for EC design:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Location = New System.Drawing.Point(625, 172)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(154, 51)
        Me.GroupBox6.TabIndex = 142
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Concrete shear capacity"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Label19)
        Me.GroupBox7.Controls.Add(Label18)
        Me.GroupBox7.Controls.Add(Label17)
        Me.GroupBox7.Controls.Add(Me.TextBox13)
        Me.GroupBox7.Controls.Add(Me.TextBox12)
        Me.GroupBox7.Controls.Add(Me.TextBox14)
        Me.GroupBox7.Controls.Add(Label10)
        Me.GroupBox7.Location = New System.Drawing.Point(783, 114)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(214, 143)
        Me.GroupBox7.TabIndex = 143
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "BE critical shear stresses"
        '
        'Punching_check
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 302)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "Punching_check"
        Me.Text = "Punching assemblies"
        CType(Me.PunchingAssembliesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EnvelopeListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoadCasesListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DesignMaterialListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PunchingAssembliesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents EnvelopeListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LoadCasesListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents DesignMaterialListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
End Class
