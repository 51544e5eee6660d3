<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Design_Slabs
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DesignSlabAreasListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.DesignSlabRegionListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Button8 = New System.Windows.Forms.Button()
        CType(Me.DesignSlabAreasListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DesignSlabRegionListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Enabled = True
        Me.Button1.Location = New System.Drawing.Point(156, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 34)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Add strip to main model"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = True
        Me.Button4.Location = New System.Drawing.Point(54, 259)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(106, 28)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Start slab design"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DesignSlabAreasListBindingSource
        '
        Me.DesignSlabAreasListBindingSource.DataSource = GetType(SYTALIX.Results.DesignSlabAreasList)
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(205, 259)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 28)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Close"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = True
        Me.Button6.Location = New System.Drawing.Point(156, 52)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(119, 28)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "Create new region"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.DataSource = Me.DesignSlabRegionListBindingSource
        Me.ListBox2.DisplayMember = "Name"
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(12, 12)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(133, 147)
        Me.ListBox2.TabIndex = 8
        Me.ListBox2.ValueMember = "Name"
        '
        'DesignSlabRegionListBindingSource
        '
        Me.DesignSlabRegionListBindingSource.DataSource = GetType(SYTALIX.Results.DesignSlabRegionList)
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(156, 86)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 28)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "Edit"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox6)
        Me.GroupBox4.Controls.Add(Me.CheckBox5)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 171)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(199, 66)
        Me.GroupBox4.TabIndex = 56
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Region properties"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DesignSlabRegionListBindingSource, "ShowDir2Areas", True))
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.Location = New System.Drawing.Point(9, 42)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox6.TabIndex = 56
        Me.CheckBox6.Text = "Show direction 2 areas"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DesignSlabRegionListBindingSource, "ShowDir1Areas", True))
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.Location = New System.Drawing.Point(9, 19)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox5.TabIndex = 28
        Me.CheckBox5.Text = "Show direction 1 areas"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(156, 131)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 28)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "Delete"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Design_Slabs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 298)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Button6)
        Me.Name = "Design_Slabs"
        Me.ShowInTaskbar = False
        Me.Text = "Design Slabs"
        CType(Me.DesignSlabAreasListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DesignSlabRegionListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents DesignSlabAreasListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents DesignSlabRegionListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
End Class
