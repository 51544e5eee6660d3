<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_assemblies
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
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ResultsAssembliesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ResultsLoadAssembliesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Dim EnabledLabel As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        EnabledLabel = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CType(Me.ResultsAssembliesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultsLoadAssembliesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnabledLabel
        '
        EnabledLabel.AutoSize = True
        EnabledLabel.Location = New System.Drawing.Point(9, 9)
        EnabledLabel.Name = "EnabledLabel"
        EnabledLabel.Size = New System.Drawing.Size(101, 13)
        EnabledLabel.TabIndex = 12
        EnabledLabel.Text = "Support assemblies:"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(116, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(88, 13)
        Label1.TabIndex = 12
        Label1.Text = "Load assemblies:"
        '
        'ListBox2
        '
        Me.ListBox2.DataSource = Me.ResultsAssembliesBindingSource
        Me.ListBox2.DisplayMember = "ID"
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(12, 26)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(98, 147)
        Me.ListBox2.TabIndex = 10
        '
        'ResultsAssembliesBindingSource
        '
        Me.ResultsAssembliesBindingSource.DataSource = GetType(SYTALIX.Results.ResultsAssemblies)
        '
        'ListBox1
        '
        Me.ListBox1.DataSource = Me.ResultsLoadAssembliesBindingSource
        Me.ListBox1.DisplayMember = "ID"
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(119, 26)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(98, 147)
        Me.ListBox1.TabIndex = 11
        '
        'ResultsLoadAssembliesBindingSource
        '
        Me.ResultsLoadAssembliesBindingSource.DataSource = GetType(SYTALIX.Results.ResultsLoadAssemblies)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(24, 179)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 32)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Add "
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(128, 181)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(76, 32)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Add_assemblies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(225, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Label1)
        Me.Controls.Add(EnabledLabel)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Name = "Add_assemblies"
        Me.Text = "Add assemblies"
        CType(Me.ResultsAssembliesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultsLoadAssembliesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ResultsAssembliesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ResultsLoadAssembliesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
