Partial Class Match_properties
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DesignBeamListBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignBeamListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignBeamListBindingSource5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignBeamListBindingSource4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignRegionsBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignBeamListBindingSource3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignRegionsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DesignBeamListBindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.DesignSlabRegionBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.MyDesignAreasBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.DesignSlabRegionBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.MyDesignAreasBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.MyDesignSlabsBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.MyDesignSlabsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox66 = New System.Windows.Forms.CheckBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.CheckBox36 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.PunchingAssembliesBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.PunchingAssembliesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox67 = New System.Windows.Forms.CheckBox()
        CType(Me.DesignBeamListBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignBeamListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignBeamListBindingSource5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignBeamListBindingSource4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignRegionsBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignBeamListBindingSource3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignRegionsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignBeamListBindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.DesignSlabRegionBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        CType(Me.MyDesignAreasBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignSlabRegionBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyDesignAreasBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MyDesignSlabsBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyDesignSlabsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PunchingAssembliesBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PunchingAssembliesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'DesignBeamListBindingSource1
        Me.DesignBeamListBindingSource1.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        'DesignBeamListBindingSource
        Me.DesignBeamListBindingSource.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        'DesignBeamListBindingSource5
        Me.DesignBeamListBindingSource5.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        'DesignBeamListBindingSource4
        Me.DesignBeamListBindingSource4.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        'DesignRegionsBindingSource1
        Me.DesignRegionsBindingSource1.DataMember = "DesignRegions"
        Me.DesignRegionsBindingSource1.DataSource = Me.DesignBeamListBindingSource3
        'DesignBeamListBindingSource3
        Me.DesignBeamListBindingSource3.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        'DesignRegionsBindingSource
        Me.DesignRegionsBindingSource.DataMember = "DesignRegions"
        Me.DesignRegionsBindingSource.DataSource = Me.DesignBeamListBindingSource2
        'DesignBeamListBindingSource2
        Me.DesignBeamListBindingSource2.DataSource = GetType(SYTALIX.Results.DesignBeamList)
        'Button1
        Me.Button1.Location = New System.Drawing.Point(421, 453)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(85, 17)
        Me.RadioButton3.TabIndex = 29
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Clear original"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(11, 19)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Keep original"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.GroupBox23)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.ComboBox2)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.ListBox5)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.ListBox6)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(470, 404)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Beam sections"
        Me.TabPage3.UseVisualStyleBackColor = True
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.CheckBox22)
        Me.GroupBox8.Controls.Add(Me.CheckBox23)
        Me.GroupBox8.Controls.Add(Me.CheckBox24)
        Me.GroupBox8.Location = New System.Drawing.Point(302, 179)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(162, 100)
        Me.GroupBox8.TabIndex = 49
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Reinforcement data"
        'CheckBox22
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Checked = True
        Me.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox22.Location = New System.Drawing.Point(10, 65)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(106, 17)
        Me.CheckBox22.TabIndex = 42
        Me.CheckBox22.Text = "Longitudinal bars"
        Me.CheckBox22.UseVisualStyleBackColor = True
        'CheckBox23
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Location = New System.Drawing.Point(10, 19)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox23.TabIndex = 19
        Me.CheckBox23.Text = "Layers (flexure)"
        Me.CheckBox23.UseVisualStyleBackColor = True
        'CheckBox24
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.Location = New System.Drawing.Point(10, 42)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox24.TabIndex = 20
        Me.CheckBox24.Text = "Stirrups"
        Me.CheckBox24.UseVisualStyleBackColor = True
        'GroupBox23
        Me.GroupBox23.Controls.Add(Me.RadioButton7)
        Me.GroupBox23.Controls.Add(Me.RadioButton8)
        Me.GroupBox23.Location = New System.Drawing.Point(302, 285)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(162, 66)
        Me.GroupBox23.TabIndex = 48
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Original"
        'RadioButton7
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(143, 17)
        Me.RadioButton7.TabIndex = 29
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Replace destination data"
        Me.RadioButton7.UseVisualStyleBackColor = True
        'RadioButton8
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(10, 19)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(134, 17)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Add to destination data"
        Me.RadioButton8.UseVisualStyleBackColor = True
        'Button4
        Me.Button4.Location = New System.Drawing.Point(189, 327)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 24)
        Me.Button4.TabIndex = 47
        Me.Button4.Text = "Match sections"
        Me.Button4.UseVisualStyleBackColor = True
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.CheckBox39)
        Me.GroupBox16.Controls.Add(Me.CheckBox40)
        Me.GroupBox16.Controls.Add(Me.CheckBox41)
        Me.GroupBox16.Controls.Add(Me.CheckBox42)
        Me.GroupBox16.Location = New System.Drawing.Point(302, 63)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(162, 110)
        Me.GroupBox16.TabIndex = 43
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Design data"
        'CheckBox39
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Checked = True
        Me.CheckBox39.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox39.Location = New System.Drawing.Point(9, 42)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(155, 17)
        Me.CheckBox39.TabIndex = 17
        Me.CheckBox39.Text = "Bending moment Loadcase"
        Me.CheckBox39.UseVisualStyleBackColor = True
        'CheckBox40
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Checked = True
        Me.CheckBox40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox40.Location = New System.Drawing.Point(9, 65)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox40.TabIndex = 16
        Me.CheckBox40.Text = "Shear Loadcase"
        Me.CheckBox40.UseVisualStyleBackColor = True
        'CheckBox41
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Checked = True
        Me.CheckBox41.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox41.Location = New System.Drawing.Point(9, 88)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox41.TabIndex = 14
        Me.CheckBox41.Text = "Torsion Loadcase"
        Me.CheckBox41.UseVisualStyleBackColor = True
        'CheckBox42
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Checked = True
        Me.CheckBox42.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox42.Location = New System.Drawing.Point(9, 19)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox42.TabIndex = 15
        Me.CheckBox42.Text = "Design materials"
        Me.CheckBox42.UseVisualStyleBackColor = True
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.CheckBox30)
        Me.GroupBox12.Controls.Add(Me.CheckBox31)
        Me.GroupBox12.Controls.Add(Me.CheckBox32)
        Me.GroupBox12.Location = New System.Drawing.Point(162, 212)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(123, 100)
        Me.GroupBox12.TabIndex = 42
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Section data"
        'CheckBox30
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Checked = True
        Me.CheckBox30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox30.Location = New System.Drawing.Point(7, 19)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(115, 17)
        Me.CheckBox30.TabIndex = 16
        Me.CheckBox30.Text = "Is Singly reinforced"
        Me.CheckBox30.UseVisualStyleBackColor = True
        'CheckBox31
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Checked = True
        Me.CheckBox31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox31.Location = New System.Drawing.Point(7, 42)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(113, 30)
        Me.CheckBox31.TabIndex = 17
        Me.CheckBox31.Text = "Force doubly " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reinforced section."
        Me.CheckBox31.UseVisualStyleBackColor = True
        'CheckBox32
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Checked = True
        Me.CheckBox32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox32.Location = New System.Drawing.Point(7, 78)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox32.TabIndex = 18
        Me.CheckBox32.Text = "Alpha values"
        Me.CheckBox32.UseVisualStyleBackColor = True
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.CheckBox33)
        Me.GroupBox17.Controls.Add(Me.CheckBox34)
        Me.GroupBox17.Controls.Add(Me.CheckBox43)
        Me.GroupBox17.Controls.Add(Me.CheckBox44)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 212)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(123, 109)
        Me.GroupBox17.TabIndex = 41
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Dimensions"
        'CheckBox33
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Checked = True
        Me.CheckBox33.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox33.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox33.TabIndex = 44
        Me.CheckBox33.Text = "Left cover"
        Me.CheckBox33.UseVisualStyleBackColor = True
        'CheckBox34
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Checked = True
        Me.CheckBox34.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox34.Location = New System.Drawing.Point(6, 88)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox34.TabIndex = 45
        Me.CheckBox34.Text = "Right cover"
        Me.CheckBox34.UseVisualStyleBackColor = True
        'CheckBox43
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Checked = True
        Me.CheckBox43.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox43.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox43.TabIndex = 11
        Me.CheckBox43.Text = "Bottom cover"
        Me.CheckBox43.UseVisualStyleBackColor = True
        'CheckBox44
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Checked = True
        Me.CheckBox44.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox44.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox44.TabIndex = 12
        Me.CheckBox44.Text = "Top cover"
        Me.CheckBox44.UseVisualStyleBackColor = True
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(159, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "Destination beam:"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Source beam :"
        'ComboBox2
        Me.ComboBox2.DataSource = Me.DesignBeamListBindingSource5
        Me.ComboBox2.DisplayMember = "Name"
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(162, 19)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox2.TabIndex = 28
        Me.ComboBox2.ValueMember = "Name"
        'ComboBox1
        Me.ComboBox1.DataSource = Me.DesignBeamListBindingSource4
        Me.ComboBox1.DisplayMember = "Name"
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(9, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox1.TabIndex = 27
        Me.ComboBox1.ValueMember = "Name"
        'ListBox5
        Me.ListBox5.DataSource = Me.DesignRegionsBindingSource1
        Me.ListBox5.DisplayMember = "Name"
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(162, 63)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox5.Size = New System.Drawing.Size(133, 147)
        Me.ListBox5.TabIndex = 26
        Me.ListBox5.ValueMember = "Name"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(159, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Destination sections:"
        'ListBox6
        Me.ListBox6.DataSource = Me.DesignRegionsBindingSource
        Me.ListBox6.DisplayMember = "Name"
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.Location = New System.Drawing.Point(9, 63)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(133, 147)
        Me.ListBox6.TabIndex = 24
        Me.ListBox6.ValueMember = "Name"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Source section :"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox22)
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.ListBox3)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.ListBox4)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(470, 404)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Beams"
        Me.TabPage2.UseVisualStyleBackColor = True
        'GroupBox22
        Me.GroupBox22.Controls.Add(Me.RadioButton5)
        Me.GroupBox22.Controls.Add(Me.RadioButton6)
        Me.GroupBox22.Location = New System.Drawing.Point(137, 303)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(160, 66)
        Me.GroupBox22.TabIndex = 41
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Original"
        'RadioButton5
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(143, 17)
        Me.RadioButton5.TabIndex = 29
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Replace destination data"
        Me.RadioButton5.UseVisualStyleBackColor = True
        'RadioButton6
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(11, 19)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(134, 17)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Add to destination data"
        Me.RadioButton6.UseVisualStyleBackColor = True
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.CheckBox29)
        Me.GroupBox11.Controls.Add(Me.CheckBox12)
        Me.GroupBox11.Controls.Add(Me.CheckBox28)
        Me.GroupBox11.Location = New System.Drawing.Point(303, 29)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(138, 91)
        Me.GroupBox11.TabIndex = 39
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "What to match?"
        'CheckBox29
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Enabled = False
        Me.CheckBox29.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(119, 17)
        Me.CheckBox29.TabIndex = 42
        Me.CheckBox29.Text = "Beam sections data"
        Me.CheckBox29.UseVisualStyleBackColor = True
        'CheckBox12
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Enabled = False
        Me.CheckBox12.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox12.TabIndex = 41
        Me.CheckBox12.Text = "Beam sections"
        Me.CheckBox12.UseVisualStyleBackColor = True
        'CheckBox28
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox28.TabIndex = 20
        Me.CheckBox28.Text = "Beam breaks"
        Me.CheckBox28.UseVisualStyleBackColor = True
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.CheckBox25)
        Me.GroupBox10.Controls.Add(Me.CheckBox26)
        Me.GroupBox10.Controls.Add(Me.CheckBox27)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 297)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(123, 100)
        Me.GroupBox10.TabIndex = 36
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Section data"
        'CheckBox25
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Checked = True
        Me.CheckBox25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox25.Enabled = False
        Me.CheckBox25.Location = New System.Drawing.Point(7, 19)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(115, 17)
        Me.CheckBox25.TabIndex = 16
        Me.CheckBox25.Text = "Is Singly reinforced"
        Me.CheckBox25.UseVisualStyleBackColor = True
        'CheckBox26
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Checked = True
        Me.CheckBox26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox26.Enabled = False
        Me.CheckBox26.Location = New System.Drawing.Point(7, 42)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(113, 30)
        Me.CheckBox26.TabIndex = 17
        Me.CheckBox26.Text = "Force doubly " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reinforced section."
        Me.CheckBox26.UseVisualStyleBackColor = True
        'CheckBox27
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Checked = True
        Me.CheckBox27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox27.Enabled = False
        Me.CheckBox27.Location = New System.Drawing.Point(7, 78)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox27.TabIndex = 18
        Me.CheckBox27.Text = "Alpha values"
        Me.CheckBox27.UseVisualStyleBackColor = True
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.CheckBox21)
        Me.GroupBox7.Controls.Add(Me.CheckBox19)
        Me.GroupBox7.Controls.Add(Me.CheckBox20)
        Me.GroupBox7.Location = New System.Drawing.Point(303, 187)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(138, 107)
        Me.GroupBox7.TabIndex = 38
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Reinforcement data"
        'CheckBox21
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Checked = True
        Me.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox21.Enabled = False
        Me.CheckBox21.Location = New System.Drawing.Point(7, 77)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(106, 17)
        Me.CheckBox21.TabIndex = 42
        Me.CheckBox21.Text = "Longitudinal bars"
        Me.CheckBox21.UseVisualStyleBackColor = True
        'CheckBox19
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Checked = True
        Me.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox19.Enabled = False
        Me.CheckBox19.Location = New System.Drawing.Point(7, 35)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox19.TabIndex = 19
        Me.CheckBox19.Text = "Layers (flexure)"
        Me.CheckBox19.UseVisualStyleBackColor = True
        'CheckBox20
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Checked = True
        Me.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox20.Enabled = False
        Me.CheckBox20.Location = New System.Drawing.Point(7, 58)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox20.TabIndex = 20
        Me.CheckBox20.Text = "Stirrups"
        Me.CheckBox20.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.CheckBox18)
        Me.GroupBox6.Controls.Add(Me.CheckBox13)
        Me.GroupBox6.Controls.Add(Me.CheckBox16)
        Me.GroupBox6.Controls.Add(Me.CheckBox17)
        Me.GroupBox6.Location = New System.Drawing.Point(135, 184)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(162, 110)
        Me.GroupBox6.TabIndex = 37
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Design data"
        'CheckBox18
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Enabled = False
        Me.CheckBox18.Location = New System.Drawing.Point(9, 42)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(155, 17)
        Me.CheckBox18.TabIndex = 17
        Me.CheckBox18.Text = "Bending moment Loadcase"
        Me.CheckBox18.UseVisualStyleBackColor = True
        'CheckBox13
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Enabled = False
        Me.CheckBox13.Location = New System.Drawing.Point(9, 65)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox13.TabIndex = 16
        Me.CheckBox13.Text = "Shear Loadcase"
        Me.CheckBox13.UseVisualStyleBackColor = True
        'CheckBox16
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Checked = True
        Me.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox16.Enabled = False
        Me.CheckBox16.Location = New System.Drawing.Point(9, 88)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox16.TabIndex = 14
        Me.CheckBox16.Text = "Torsion Loadcase"
        Me.CheckBox16.UseVisualStyleBackColor = True
        'CheckBox17
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Enabled = False
        Me.CheckBox17.Location = New System.Drawing.Point(9, 19)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox17.TabIndex = 15
        Me.CheckBox17.Text = "Design materials"
        Me.CheckBox17.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.CheckBox51)
        Me.GroupBox5.Controls.Add(Me.CheckBox52)
        Me.GroupBox5.Controls.Add(Me.CheckBox14)
        Me.GroupBox5.Controls.Add(Me.CheckBox15)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 184)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(123, 110)
        Me.GroupBox5.TabIndex = 36
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dimensions"
        'CheckBox51
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Checked = True
        Me.CheckBox51.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox51.Enabled = False
        Me.CheckBox51.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox51.TabIndex = 42
        Me.CheckBox51.Text = "Left cover"
        Me.CheckBox51.UseVisualStyleBackColor = True
        'CheckBox52
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Checked = True
        Me.CheckBox52.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox52.Enabled = False
        Me.CheckBox52.Location = New System.Drawing.Point(6, 88)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(81, 17)
        Me.CheckBox52.TabIndex = 43
        Me.CheckBox52.Text = "Right cover"
        Me.CheckBox52.UseVisualStyleBackColor = True
        'CheckBox14
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Enabled = False
        Me.CheckBox14.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox14.TabIndex = 11
        Me.CheckBox14.Text = "Bottom cover"
        Me.CheckBox14.UseVisualStyleBackColor = True
        'CheckBox15
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Checked = True
        Me.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox15.Enabled = False
        Me.CheckBox15.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox15.TabIndex = 12
        Me.CheckBox15.Text = "Top cover"
        Me.CheckBox15.UseVisualStyleBackColor = True
        'Button3
        Me.Button3.Location = New System.Drawing.Point(353, 345)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 24)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "Match beams"
        Me.Button3.UseVisualStyleBackColor = True
        'ListBox3
        Me.ListBox3.DataSource = Me.DesignBeamListBindingSource1
        Me.ListBox3.DisplayMember = "Name"
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(164, 29)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox3.Size = New System.Drawing.Size(133, 147)
        Me.ListBox3.TabIndex = 13
        Me.ListBox3.ValueMember = "Name"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(161, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Destination beams:"
        'ListBox4
        Me.ListBox4.DataSource = Me.DesignBeamListBindingSource
        Me.ListBox4.DisplayMember = "Name"
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(9, 29)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(133, 147)
        Me.ListBox4.TabIndex = 11
        Me.ListBox4.ValueMember = "Name"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Source beam :"
        'TabPage1
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.GroupBox20)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.ListBox2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ListBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(470, 404)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Slab spans"
        Me.TabPage1.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(156, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Destination region:"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(156, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Destination area:"
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.CheckBox47)
        Me.GroupBox19.Controls.Add(Me.CheckBox48)
        Me.GroupBox19.Location = New System.Drawing.Point(313, 281)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(121, 66)
        Me.GroupBox19.TabIndex = 27
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Top major steel"
        'CheckBox47
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Checked = True
        Me.CheckBox47.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox47.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox47.TabIndex = 19
        Me.CheckBox47.Text = "Bar diameters"
        Me.CheckBox47.UseVisualStyleBackColor = True
        'CheckBox48
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Checked = True
        Me.CheckBox48.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox48.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox48.TabIndex = 20
        Me.CheckBox48.Text = "Number of bars"
        Me.CheckBox48.UseVisualStyleBackColor = True
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "Source region :"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Source area :"
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.CheckBox49)
        Me.GroupBox20.Controls.Add(Me.CheckBox50)
        Me.GroupBox20.Location = New System.Drawing.Point(313, 207)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(121, 61)
        Me.GroupBox20.TabIndex = 27
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Bottom major steel"
        'CheckBox49
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Checked = True
        Me.CheckBox49.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox49.Location = New System.Drawing.Point(3, 19)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox49.TabIndex = 19
        Me.CheckBox49.Text = "Bar diameters"
        Me.CheckBox49.UseVisualStyleBackColor = True
        'CheckBox50
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Checked = True
        Me.CheckBox50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox50.Location = New System.Drawing.Point(3, 42)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox50.TabIndex = 20
        Me.CheckBox50.Text = "Number of bars"
        Me.CheckBox50.UseVisualStyleBackColor = True
        'ComboBox6
        Me.ComboBox6.DataSource = Me.DesignSlabRegionBindingSource1
        Me.ComboBox6.DisplayMember = "Name"
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(159, 19)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox6.TabIndex = 32
        Me.ComboBox6.ValueMember = "Name"
        'DesignSlabRegionBindingSource1
        Me.DesignSlabRegionBindingSource1.DataSource = GetType(SYTALIX.Results.DesignSlabRegion)
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.CheckBox45)
        Me.GroupBox18.Controls.Add(Me.CheckBox46)
        Me.GroupBox18.Location = New System.Drawing.Point(313, 139)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(121, 69)
        Me.GroupBox18.TabIndex = 26
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Top minor steel"
        'CheckBox45
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Checked = True
        Me.CheckBox45.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox45.Location = New System.Drawing.Point(3, 19)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox45.TabIndex = 19
        Me.CheckBox45.Text = "Bar diameters"
        Me.CheckBox45.UseVisualStyleBackColor = True
        'CheckBox46
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Checked = True
        Me.CheckBox46.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox46.Location = New System.Drawing.Point(3, 42)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(98, 17)
        Me.CheckBox46.TabIndex = 20
        Me.CheckBox46.Text = "Number of bars"
        Me.CheckBox46.UseVisualStyleBackColor = True
        'ComboBox3
        Me.ComboBox3.DataSource = Me.MyDesignAreasBindingSource1
        Me.ComboBox3.DisplayMember = "Name"
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(159, 59)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox3.TabIndex = 32
        Me.ComboBox3.ValueMember = "Name"
        'MyDesignAreasBindingSource1
        Me.MyDesignAreasBindingSource1.DataMember = "myDesignAreas"
        Me.MyDesignAreasBindingSource1.DataSource = Me.DesignSlabRegionBindingSource1
        'ComboBox5
        Me.ComboBox5.DataSource = Me.DesignSlabRegionBindingSource
        Me.ComboBox5.DisplayMember = "Name"
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(6, 19)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox5.TabIndex = 31
        Me.ComboBox5.ValueMember = "Name"
        'DesignSlabRegionBindingSource
        Me.DesignSlabRegionBindingSource.DataSource = GetType(SYTALIX.Results.DesignSlabRegion)
        'Button2
        Me.Button2.Location = New System.Drawing.Point(201, 373)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Match slabs"
        Me.Button2.UseVisualStyleBackColor = True
        'ComboBox4
        Me.ComboBox4.DataSource = Me.MyDesignAreasBindingSource
        Me.ComboBox4.DisplayMember = "Name"
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(6, 59)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(133, 21)
        Me.ComboBox4.TabIndex = 31
        Me.ComboBox4.ValueMember = "Name"
        'MyDesignAreasBindingSource
        Me.MyDesignAreasBindingSource.DataMember = "myDesignAreas"
        Me.MyDesignAreasBindingSource.DataSource = Me.DesignSlabRegionBindingSource
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.CheckBox10)
        Me.GroupBox4.Controls.Add(Me.CheckBox11)
        Me.GroupBox4.Location = New System.Drawing.Point(313, 59)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(121, 71)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Top major steel"
        'CheckBox10
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(7, 19)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox10.TabIndex = 19
        Me.CheckBox10.Text = "Bar diameters"
        Me.CheckBox10.UseVisualStyleBackColor = True
        'CheckBox11
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Location = New System.Drawing.Point(7, 42)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox11.TabIndex = 20
        Me.CheckBox11.Text = "Bar amounts"
        Me.CheckBox11.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.CheckBox9)
        Me.GroupBox3.Controls.Add(Me.CheckBox8)
        Me.GroupBox3.Controls.Add(Me.CheckBox7)
        Me.GroupBox3.Location = New System.Drawing.Point(159, 250)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(133, 100)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Section data"
        'CheckBox9
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(7, 19)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(115, 17)
        Me.CheckBox9.TabIndex = 16
        Me.CheckBox9.Text = "Is Singly reinforced"
        Me.CheckBox9.UseVisualStyleBackColor = True
        'CheckBox8
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Location = New System.Drawing.Point(7, 42)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(113, 30)
        Me.CheckBox8.TabIndex = 17
        Me.CheckBox8.Text = "Force doubly " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reinforced section."
        Me.CheckBox8.UseVisualStyleBackColor = True
        'CheckBox7
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Location = New System.Drawing.Point(7, 78)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(87, 17)
        Me.CheckBox7.TabIndex = 18
        Me.CheckBox7.Text = "Alpha values"
        Me.CheckBox7.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 250)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(123, 92)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dimensions"
        'CheckBox1
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "Slab thickness"
        Me.CheckBox1.UseVisualStyleBackColor = True
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox2.TabIndex = 11
        Me.CheckBox2.Text = "Bottom cover"
        Me.CheckBox2.UseVisualStyleBackColor = True
        'CheckBox3
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox3.TabIndex = 12
        Me.CheckBox3.Text = "Top cover"
        Me.CheckBox3.UseVisualStyleBackColor = True
        'ListBox2
        Me.ListBox2.DataSource = Me.MyDesignSlabsBindingSource1
        Me.ListBox2.DisplayMember = "Name"
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(159, 101)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(133, 147)
        Me.ListBox2.TabIndex = 9
        Me.ListBox2.ValueMember = "Name"
        'MyDesignSlabsBindingSource1
        Me.MyDesignSlabsBindingSource1.DataMember = "myDesignSlabs"
        Me.MyDesignSlabsBindingSource1.DataSource = Me.MyDesignAreasBindingSource1
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(156, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Destination span:"
        'ListBox1
        Me.ListBox1.DataSource = Me.MyDesignSlabsBindingSource
        Me.ListBox1.DisplayMember = "Name"
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 101)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(133, 147)
        Me.ListBox1.TabIndex = 7
        Me.ListBox1.ValueMember = "Name"
        'MyDesignSlabsBindingSource
        Me.MyDesignSlabsBindingSource.DataMember = "myDesignSlabs"
        Me.MyDesignSlabsBindingSource.DataSource = Me.MyDesignAreasBindingSource
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Source span:"
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(478, 430)
        Me.TabControl1.TabIndex = 0
        'TabPage4
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.GroupBox13)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.ListBox7)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.ListBox8)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(470, 404)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Punching asms."
        Me.TabPage4.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.Location = New System.Drawing.Point(171, 366)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(133, 24)
        Me.Button5.TabIndex = 143
        Me.Button5.Text = "Match assemblies"
        Me.Button5.UseVisualStyleBackColor = True
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.CheckBox63)
        Me.GroupBox13.Controls.Add(Me.CheckBox64)
        Me.GroupBox13.Controls.Add(Me.CheckBox65)
        Me.GroupBox13.Location = New System.Drawing.Point(171, 179)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(133, 180)
        Me.GroupBox13.TabIndex = 142
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Special items for EC design"
        'CheckBox63
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.Location = New System.Drawing.Point(6, 35)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(92, 30)
        Me.CheckBox63.TabIndex = 127
        Me.CheckBox63.Text = "Axial stress in " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "concrete."
        Me.CheckBox63.UseVisualStyleBackColor = True
        'CheckBox64
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.Location = New System.Drawing.Point(6, 68)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(98, 30)
        Me.CheckBox64.TabIndex = 126
        Me.CheckBox64.Text = "Reinforcement " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ratio in dir-1"
        Me.CheckBox64.UseVisualStyleBackColor = True
        'CheckBox65
        Me.CheckBox65.AutoSize = True
        Me.CheckBox65.Location = New System.Drawing.Point(6, 104)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(98, 30)
        Me.CheckBox65.TabIndex = 125
        Me.CheckBox65.Text = "Reinforcement " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ratio in dir-2"
        Me.CheckBox65.UseVisualStyleBackColor = True
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.CheckBox60)
        Me.GroupBox9.Controls.Add(Me.CheckBox59)
        Me.GroupBox9.Controls.Add(Me.CheckBox58)
        Me.GroupBox9.Controls.Add(Me.CheckBox56)
        Me.GroupBox9.Controls.Add(Me.CheckBox62)
        Me.GroupBox9.Controls.Add(Me.CheckBox61)
        Me.GroupBox9.Controls.Add(Me.CheckBox67)
        Me.GroupBox9.Controls.Add(Me.CheckBox57)
        Me.GroupBox9.Location = New System.Drawing.Point(9, 179)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(148, 211)
        Me.GroupBox9.TabIndex = 141
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "BE analysis properties"
        'CheckBox60
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox60.TabIndex = 123
        Me.CheckBox60.Text = "Material."
        Me.CheckBox60.UseVisualStyleBackColor = True
        'CheckBox59
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Location = New System.Drawing.Point(6, 42)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox59.TabIndex = 123
        Me.CheckBox59.Text = "Status."
        Me.CheckBox59.UseVisualStyleBackColor = True
        'CheckBox58
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.Location = New System.Drawing.Point(6, 65)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(141, 17)
        Me.CheckBox58.TabIndex = 123
        Me.CheckBox58.Text = "Load case/combination."
        Me.CheckBox58.UseVisualStyleBackColor = True
        'CheckBox56
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Location = New System.Drawing.Point(6, 88)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox56.TabIndex = 123
        Me.CheckBox56.Text = "Envelope based design."
        Me.CheckBox56.UseVisualStyleBackColor = True
        'CheckBox62
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Location = New System.Drawing.Point(6, 111)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(109, 17)
        Me.CheckBox62.TabIndex = 124
        Me.CheckBox62.Text = "Design envelope."
        Me.CheckBox62.UseVisualStyleBackColor = True
        'CheckBox61
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.Location = New System.Drawing.Point(6, 134)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox61.TabIndex = 124
        Me.CheckBox61.Text = "Solve BE solution."
        Me.CheckBox61.UseVisualStyleBackColor = True
        'CheckBox57
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Location = New System.Drawing.Point(6, 157)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(139, 17)
        Me.CheckBox57.TabIndex = 124
        Me.CheckBox57.Text = "Spacing for BE solution."
        Me.CheckBox57.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.CheckBox66)
        Me.GroupBox2.Controls.Add(Me.CheckBox55)
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.CheckBox35)
        Me.GroupBox2.Controls.Add(Me.CheckBox54)
        Me.GroupBox2.Controls.Add(Me.CheckBox53)
        Me.GroupBox2.Controls.Add(Me.CheckBox38)
        Me.GroupBox2.Controls.Add(Me.CheckBox37)
        Me.GroupBox2.Controls.Add(Me.CheckBox36)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Location = New System.Drawing.Point(310, 179)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(148, 211)
        Me.GroupBox2.TabIndex = 139
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Critical section properties"
        'CheckBox66
        Me.CheckBox66.AutoSize = True
        Me.CheckBox66.Location = New System.Drawing.Point(59, 42)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Size = New System.Drawing.Size(74, 30)
        Me.CheckBox66.TabIndex = 125
        Me.CheckBox66.Text = "Beta user " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "defined."
        Me.CheckBox66.UseVisualStyleBackColor = True
        'CheckBox55
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(39, 17)
        Me.CheckBox55.TabIndex = 124
        Me.CheckBox55.Text = "Bo"
        Me.CheckBox55.UseVisualStyleBackColor = True
        'CheckBox4
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(59, 98)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(65, 30)
        Me.CheckBox4.TabIndex = 123
        Me.CheckBox4.Text = "Bo user " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "defined."
        Me.CheckBox4.UseVisualStyleBackColor = True
        'CheckBox6
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox6.TabIndex = 120
        Me.CheckBox6.Text = "a"
        Me.CheckBox6.UseVisualStyleBackColor = True
        'CheckBox35
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(59, 19)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox35.TabIndex = 120
        Me.CheckBox35.Text = "b"
        Me.CheckBox35.UseVisualStyleBackColor = True
        'CheckBox54
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Location = New System.Drawing.Point(6, 156)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox54.TabIndex = 120
        Me.CheckBox54.Text = "Column condition"
        Me.CheckBox54.UseVisualStyleBackColor = True
        'CheckBox53
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Location = New System.Drawing.Point(6, 133)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(53, 17)
        Me.CheckBox53.TabIndex = 120
        Me.CheckBox53.Text = "Alpha"
        Me.CheckBox53.UseVisualStyleBackColor = True
        'CheckBox38
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(83, 133)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(32, 17)
        Me.CheckBox38.TabIndex = 120
        Me.CheckBox38.Text = "d"
        Me.CheckBox38.UseVisualStyleBackColor = True
        'CheckBox37
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(59, 80)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(38, 17)
        Me.CheckBox37.TabIndex = 120
        Me.CheckBox37.Text = "b2"
        Me.CheckBox37.UseVisualStyleBackColor = True
        'CheckBox36
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(6, 80)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(38, 17)
        Me.CheckBox36.TabIndex = 120
        Me.CheckBox36.Text = "b1"
        Me.CheckBox36.UseVisualStyleBackColor = True
        'CheckBox5
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(6, 49)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox5.TabIndex = 120
        Me.CheckBox5.Text = "Beta"
        Me.CheckBox5.UseVisualStyleBackColor = True
        'ListBox7
        Me.ListBox7.DataSource = Me.PunchingAssembliesBindingSource1
        Me.ListBox7.DisplayMember = "Name"
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.Location = New System.Drawing.Point(171, 26)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox7.Size = New System.Drawing.Size(133, 147)
        Me.ListBox7.TabIndex = 17
        Me.ListBox7.ValueMember = "Name"
        'PunchingAssembliesBindingSource1
        Me.PunchingAssembliesBindingSource1.DataSource = GetType(SYTALIX.Results.PunchingAssemblies)
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(168, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(146, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Destination  punching asms. :"
        'ListBox8
        Me.ListBox8.DataSource = Me.PunchingAssembliesBindingSource
        Me.ListBox8.DisplayMember = "Name"
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.Location = New System.Drawing.Point(9, 26)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(133, 147)
        Me.ListBox8.TabIndex = 15
        Me.ListBox8.ValueMember = "Name"
        'PunchingAssembliesBindingSource
        Me.PunchingAssembliesBindingSource.DataSource = GetType(SYTALIX.Results.PunchingAssemblies)
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(124, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Source punching asms. :"
        'CheckBox67
        Me.CheckBox67.AutoSize = True
        Me.CheckBox67.Location = New System.Drawing.Point(6, 180)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(107, 17)
        Me.CheckBox67.TabIndex = 124
        Me.CheckBox67.Text = "Resuction factor."
        Me.CheckBox67.UseVisualStyleBackColor = True
        'Match_properties
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 489)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Match_properties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Match properties"
        CType(Me.DesignBeamListBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignBeamListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignBeamListBindingSource5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignBeamListBindingSource4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignRegionsBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignBeamListBindingSource3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignRegionsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignBeamListBindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.DesignSlabRegionBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.MyDesignAreasBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignSlabRegionBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyDesignAreasBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.MyDesignSlabsBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyDesignSlabsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PunchingAssembliesBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PunchingAssembliesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
