<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Define_units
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.MyForceListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.UnitSystemListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.MyLengthListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.MyForceListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UnitSystemListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyLengthListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(114, 127)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Force unit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Length Unit"
        '
        'ComboBox1
        '
        Me.ComboBox1.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.UnitSystemListBindingSource, "CurrentForce", True))
        Me.ComboBox1.DataSource = Me.MyForceListBindingSource
        Me.ComboBox1.DisplayMember = "UnitName"
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(103, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(87, 21)
        Me.ComboBox1.TabIndex = 3
        Me.ComboBox1.ValueMember = "UnitName"
        '
        'MyForceListBindingSource
        '
        Me.MyForceListBindingSource.DataMember = "myForceList"
        Me.MyForceListBindingSource.DataSource = Me.UnitSystemListBindingSource
        '
        'UnitSystemListBindingSource
        '
        Me.UnitSystemListBindingSource.DataSource = GetType(SYTALIX.Results.UnitSystemList)
        '
        'ComboBox2
        '
        Me.ComboBox2.DataBindings.Add(New System.Windows.Forms.Binding("SelectedItem", Me.UnitSystemListBindingSource, "CurrentLength", True))
        Me.ComboBox2.DataSource = Me.MyLengthListBindingSource
        Me.ComboBox2.DisplayMember = "UnitName"
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(103, 77)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(87, 21)
        Me.ComboBox2.TabIndex = 4
        Me.ComboBox2.ValueMember = "UnitName"
        '
        'MyLengthListBindingSource
        '
        Me.MyLengthListBindingSource.DataMember = "myLengthList"
        Me.MyLengthListBindingSource.DataSource = Me.UnitSystemListBindingSource
        '
        'Define_units
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Define_units"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Define Units"
        CType(Me.MyForceListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UnitSystemListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyLengthListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents UnitSystemListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MyForceListBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MyLengthListBindingSource As System.Windows.Forms.BindingSource
End Class
