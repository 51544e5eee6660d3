<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.myElementsColor = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.myNodesColor = New System.Windows.Forms.Button()
        Me.myPointsColor = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.myBackColor = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.OpacityTrackBar = New System.Windows.Forms.TrackBar()
        Me.ElementthicknessComboBox = New System.Windows.Forms.ComboBox()
        Me.DblBufferingComboBox = New System.Windows.Forms.ComboBox()
        Me.OpacityLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GridSpacingComboBox = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BeamsCheckBox = New System.Windows.Forms.CheckBox()
        Me.CellsCheckBox = New System.Windows.Forms.CheckBox()
        Me.ColumnsCheckBox = New System.Windows.Forms.CheckBox()
        Me.myCellsColor = New System.Windows.Forms.Button()
        Me.myBeamsColor = New System.Windows.Forms.Button()
        Me.myColumnsColor = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.OpacityTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'myElementsColor
        '
        Me.myElementsColor.BackColor = System.Drawing.Color.White
        Me.myElementsColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myElementsColor.Location = New System.Drawing.Point(130, 51)
        Me.myElementsColor.Name = "myElementsColor"
        Me.myElementsColor.Size = New System.Drawing.Size(72, 13)
        Me.myElementsColor.TabIndex = 2
        Me.myElementsColor.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Elements Color"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(546, 222)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Nodes Color"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Points Color"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Back color"
        '
        'myNodesColor
        '
        Me.myNodesColor.BackColor = System.Drawing.Color.White
        Me.myNodesColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myNodesColor.Location = New System.Drawing.Point(130, 77)
        Me.myNodesColor.Name = "myNodesColor"
        Me.myNodesColor.Size = New System.Drawing.Size(72, 13)
        Me.myNodesColor.TabIndex = 3
        Me.myNodesColor.UseVisualStyleBackColor = False
        '
        'myPointsColor
        '
        Me.myPointsColor.BackColor = System.Drawing.Color.White
        Me.myPointsColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myPointsColor.Location = New System.Drawing.Point(130, 103)
        Me.myPointsColor.Name = "myPointsColor"
        Me.myPointsColor.Size = New System.Drawing.Size(72, 13)
        Me.myPointsColor.TabIndex = 4
        Me.myPointsColor.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(154, 222)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "*Click on the Color to change"
        '
        'myBackColor
        '
        Me.myBackColor.BackColor = System.Drawing.Color.White
        Me.myBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myBackColor.Location = New System.Drawing.Point(130, 25)
        Me.myBackColor.Name = "myBackColor"
        Me.myBackColor.Size = New System.Drawing.Size(72, 13)
        Me.myBackColor.TabIndex = 1
        Me.myBackColor.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OpacityTrackBar)
        Me.GroupBox1.Controls.Add(Me.ElementthicknessComboBox)
        Me.GroupBox1.Controls.Add(Me.DblBufferingComboBox)
        Me.GroupBox1.Controls.Add(Me.OpacityLabel)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.GridSpacingComboBox)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(2, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(251, 207)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'ComboBox1
        '
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0.5", "1", "2", "5"})
        Me.ComboBox1.Location = New System.Drawing.Point(11, 54)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(102, 21)
        Me.ComboBox1.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(155, 26)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Beam section line " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "length (model length unit)"
        '
        'OpacityTrackBar
        '
        Me.OpacityTrackBar.Location = New System.Drawing.Point(14, 144)
        Me.OpacityTrackBar.Maximum = 100
        Me.OpacityTrackBar.Minimum = 1
        Me.OpacityTrackBar.Name = "OpacityTrackBar"
        Me.OpacityTrackBar.Size = New System.Drawing.Size(202, 45)
        Me.OpacityTrackBar.TabIndex = 4
        Me.OpacityTrackBar.TickFrequency = 5
        Me.OpacityTrackBar.Value = 50
        '
        'ElementthicknessComboBox
        '
        Me.ElementthicknessComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ElementthicknessComboBox.FormattingEnabled = True
        Me.ElementthicknessComboBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ElementthicknessComboBox.Location = New System.Drawing.Point(176, 78)
        Me.ElementthicknessComboBox.Name = "ElementthicknessComboBox"
        Me.ElementthicknessComboBox.Size = New System.Drawing.Size(47, 21)
        Me.ElementthicknessComboBox.TabIndex = 3
        '
        'DblBufferingComboBox
        '
        Me.DblBufferingComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DblBufferingComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DblBufferingComboBox.FormattingEnabled = True
        Me.DblBufferingComboBox.Items.AddRange(New Object() {"At Once", "Progressive"})
        Me.DblBufferingComboBox.Location = New System.Drawing.Point(117, 18)
        Me.DblBufferingComboBox.Name = "DblBufferingComboBox"
        Me.DblBufferingComboBox.Size = New System.Drawing.Size(107, 21)
        Me.DblBufferingComboBox.TabIndex = 1
        '
        'OpacityLabel
        '
        Me.OpacityLabel.AutoSize = True
        Me.OpacityLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpacityLabel.Location = New System.Drawing.Point(180, 117)
        Me.OpacityLabel.Name = "OpacityLabel"
        Me.OpacityLabel.Size = New System.Drawing.Size(44, 13)
        Me.OpacityLabel.TabIndex = 0
        Me.OpacityLabel.Text = "100 %"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Columns and Cells Opacity"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 81)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(158, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Elements Thickness (Pixel)"
        '
        'GridSpacingComboBox
        '
        Me.GridSpacingComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GridSpacingComboBox.FormattingEnabled = True
        Me.GridSpacingComboBox.Items.AddRange(New Object() {"0.5", "1", "2", "5"})
        Me.GridSpacingComboBox.Location = New System.Drawing.Point(177, 48)
        Me.GridSpacingComboBox.Name = "GridSpacingComboBox"
        Me.GridSpacingComboBox.Size = New System.Drawing.Size(47, 21)
        Me.GridSpacingComboBox.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Drawing"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Grid Spacing (m.)"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(17, 215)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(130, 31)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Restore &Defaults"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BeamsCheckBox)
        Me.GroupBox4.Controls.Add(Me.CellsCheckBox)
        Me.GroupBox4.Controls.Add(Me.ColumnsCheckBox)
        Me.GroupBox4.Controls.Add(Me.myBackColor)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.myCellsColor)
        Me.GroupBox4.Controls.Add(Me.myNodesColor)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.myBeamsColor)
        Me.GroupBox4.Controls.Add(Me.myColumnsColor)
        Me.GroupBox4.Controls.Add(Me.myPointsColor)
        Me.GroupBox4.Controls.Add(Me.myElementsColor)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox4.Location = New System.Drawing.Point(259, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(222, 207)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Colors"
        '
        'BeamsCheckBox
        '
        Me.BeamsCheckBox.AutoSize = True
        Me.BeamsCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BeamsCheckBox.Location = New System.Drawing.Point(19, 155)
        Me.BeamsCheckBox.Name = "BeamsCheckBox"
        Me.BeamsCheckBox.Size = New System.Drawing.Size(83, 17)
        Me.BeamsCheckBox.TabIndex = 7
        Me.BeamsCheckBox.Text = "Fill Beams"
        Me.BeamsCheckBox.UseVisualStyleBackColor = True
        '
        'CellsCheckBox
        '
        Me.CellsCheckBox.AutoSize = True
        Me.CellsCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellsCheckBox.Location = New System.Drawing.Point(19, 180)
        Me.CellsCheckBox.Name = "CellsCheckBox"
        Me.CellsCheckBox.Size = New System.Drawing.Size(70, 17)
        Me.CellsCheckBox.TabIndex = 6
        Me.CellsCheckBox.Text = "Fill Cells"
        Me.CellsCheckBox.UseVisualStyleBackColor = True
        '
        'ColumnsCheckBox
        '
        Me.ColumnsCheckBox.AutoSize = True
        Me.ColumnsCheckBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnsCheckBox.Location = New System.Drawing.Point(19, 129)
        Me.ColumnsCheckBox.Name = "ColumnsCheckBox"
        Me.ColumnsCheckBox.Size = New System.Drawing.Size(92, 17)
        Me.ColumnsCheckBox.TabIndex = 6
        Me.ColumnsCheckBox.Text = "Fill Columns"
        Me.ColumnsCheckBox.UseVisualStyleBackColor = True
        '
        'myCellsColor
        '
        Me.myCellsColor.BackColor = System.Drawing.Color.White
        Me.myCellsColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myCellsColor.Location = New System.Drawing.Point(130, 181)
        Me.myCellsColor.Name = "myCellsColor"
        Me.myCellsColor.Size = New System.Drawing.Size(72, 13)
        Me.myCellsColor.TabIndex = 3
        Me.myCellsColor.UseVisualStyleBackColor = False
        '
        'myBeamsColor
        '
        Me.myBeamsColor.BackColor = System.Drawing.Color.White
        Me.myBeamsColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myBeamsColor.Location = New System.Drawing.Point(130, 155)
        Me.myBeamsColor.Name = "myBeamsColor"
        Me.myBeamsColor.Size = New System.Drawing.Size(72, 13)
        Me.myBeamsColor.TabIndex = 5
        Me.myBeamsColor.UseVisualStyleBackColor = False
        '
        'myColumnsColor
        '
        Me.myColumnsColor.BackColor = System.Drawing.Color.White
        Me.myColumnsColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.myColumnsColor.Location = New System.Drawing.Point(130, 129)
        Me.myColumnsColor.Name = "myColumnsColor"
        Me.myColumnsColor.Size = New System.Drawing.Size(72, 13)
        Me.myColumnsColor.TabIndex = 5
        Me.myColumnsColor.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "My.Application.Info.DirectoryPath & ""\PLPosthelp.chm"""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox4)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(496, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 207)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Beam data options"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(11, 99)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "Show straining actions"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(11, 128)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(150, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Show reinforcement layers"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(11, 151)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.Text = "Show stirrups"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(11, 177)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox4.TabIndex = 10
        Me.CheckBox4.Text = "Show longitudinal bars"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'ViewOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 262)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "ViewOptions"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "View Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.OpacityTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents myElementsColor As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents myNodesColor As System.Windows.Forms.Button
    Friend WithEvents myPointsColor As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents myBackColor As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GridSpacingComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ElementthicknessComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DblBufferingComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents myColumnsColor As System.Windows.Forms.Button
    Friend WithEvents myCellsColor As System.Windows.Forms.Button
    Friend WithEvents ColumnsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CellsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OpacityTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OpacityLabel As System.Windows.Forms.Label
    Friend WithEvents myBeamsColor As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents BeamsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
End Class
