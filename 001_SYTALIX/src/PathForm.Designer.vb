<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PathForm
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
        Me.pathslist = New System.Windows.Forms.ListBox()
        Me.EnabledCheckBox = New System.Windows.Forms.CheckBox()
        Me.LoadPathButton = New System.Windows.Forms.Button()
        Me.PathInfoTextBox = New System.Windows.Forms.TextBox()
        Me.PathPTnoTextBox = New System.Windows.Forms.TextBox()
        Me.MaxValueTextBox = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.PTcloseButton = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TotalValueTextBox = New System.Windows.Forms.TextBox()
        Me.CurrentPathTextBox = New System.Windows.Forms.TextBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ScaleValueTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.smtext = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pathslist
        '
        Me.pathslist.FormattingEnabled = True
        Me.pathslist.Location = New System.Drawing.Point(15, 30)
        Me.pathslist.Name = "pathslist"
        Me.pathslist.Size = New System.Drawing.Size(120, 212)
        Me.pathslist.TabIndex = 0
        '
        'EnabledCheckBox
        '
        Me.EnabledCheckBox.AutoSize = True
        Me.EnabledCheckBox.Location = New System.Drawing.Point(214, 65)
        Me.EnabledCheckBox.Name = "EnabledCheckBox"
        Me.EnabledCheckBox.Size = New System.Drawing.Size(64, 17)
        Me.EnabledCheckBox.TabIndex = 1
        Me.EnabledCheckBox.Text = "Enabled"
        Me.EnabledCheckBox.UseVisualStyleBackColor = True
        '
        'LoadPathButton
        '
        Me.LoadPathButton.Location = New System.Drawing.Point(315, 30)
        Me.LoadPathButton.Name = "LoadPathButton"
        Me.LoadPathButton.Size = New System.Drawing.Size(90, 23)
        Me.LoadPathButton.TabIndex = 2
        Me.LoadPathButton.Text = "Load path"
        Me.LoadPathButton.UseVisualStyleBackColor = True
        '
        'PathInfoTextBox
        '
        Me.PathInfoTextBox.Enabled = False
        Me.PathInfoTextBox.Location = New System.Drawing.Point(252, 113)
        Me.PathInfoTextBox.Name = "PathInfoTextBox"
        Me.PathInfoTextBox.Size = New System.Drawing.Size(153, 20)
        Me.PathInfoTextBox.TabIndex = 3
        '
        'PathPTnoTextBox
        '
        Me.PathPTnoTextBox.Enabled = False
        Me.PathPTnoTextBox.Location = New System.Drawing.Point(252, 149)
        Me.PathPTnoTextBox.Name = "PathPTnoTextBox"
        Me.PathPTnoTextBox.Size = New System.Drawing.Size(153, 20)
        Me.PathPTnoTextBox.TabIndex = 4
        '
        'MaxValueTextBox
        '
        Me.MaxValueTextBox.Enabled = False
        Me.MaxValueTextBox.Location = New System.Drawing.Point(253, 185)
        Me.MaxValueTextBox.Name = "MaxValueTextBox"
        Me.MaxValueTextBox.Size = New System.Drawing.Size(152, 20)
        Me.MaxValueTextBox.TabIndex = 5
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(155, 371)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.Text = "Fix scale"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'PTcloseButton
        '
        Me.PTcloseButton.Location = New System.Drawing.Point(315, 318)
        Me.PTcloseButton.Name = "PTcloseButton"
        Me.PTcloseButton.Size = New System.Drawing.Size(90, 23)
        Me.PTcloseButton.TabIndex = 7
        Me.PTcloseButton.Text = "Close"
        Me.PTcloseButton.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(163, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Path description"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(315, 61)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Path ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(163, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Path point no."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(163, 185)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Max. value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(162, 222)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Total value"
        '
        'TotalValueTextBox
        '
        Me.TotalValueTextBox.Enabled = False
        Me.TotalValueTextBox.Location = New System.Drawing.Point(252, 222)
        Me.TotalValueTextBox.Name = "TotalValueTextBox"
        Me.TotalValueTextBox.Size = New System.Drawing.Size(153, 20)
        Me.TotalValueTextBox.TabIndex = 14
        '
        'CurrentPathTextBox
        '
        Me.CurrentPathTextBox.Enabled = False
        Me.CurrentPathTextBox.Location = New System.Drawing.Point(214, 30)
        Me.CurrentPathTextBox.Name = "CurrentPathTextBox"
        Me.CurrentPathTextBox.Size = New System.Drawing.Size(67, 20)
        Me.CurrentPathTextBox.TabIndex = 15
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 50
        Me.TrackBar1.Location = New System.Drawing.Point(15, 263)
        Me.TrackBar1.Maximum = 700
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(390, 45)
        Me.TrackBar1.SmallChange = 10
        Me.TrackBar1.TabIndex = 16
        Me.TrackBar1.TickFrequency = 50
        Me.TrackBar1.Value = 150
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(143, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Current path"
        '
        'ScaleValueTextBox
        '
        Me.ScaleValueTextBox.Enabled = False
        Me.ScaleValueTextBox.Location = New System.Drawing.Point(81, 320)
        Me.ScaleValueTextBox.Name = "ScaleValueTextBox"
        Me.ScaleValueTextBox.Size = New System.Drawing.Size(38, 20)
        Me.ScaleValueTextBox.TabIndex = 18
        Me.ScaleValueTextBox.Text = "150"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 324)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Scale value"
        '
        'smtext
        '
        Me.smtext.Enabled = False
        Me.smtext.Location = New System.Drawing.Point(214, 321)
        Me.smtext.Name = "smtext"
        Me.smtext.Size = New System.Drawing.Size(82, 20)
        Me.smtext.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(147, 328)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Scale/max."
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "My.Application.Info.DirectoryPath & ""\PLPosthelp.chm"""
        '
        'PathForm
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 356)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.smtext)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ScaleValueTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.CurrentPathTextBox)
        Me.Controls.Add(Me.TotalValueTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PTcloseButton)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.MaxValueTextBox)
        Me.Controls.Add(Me.PathPTnoTextBox)
        Me.Controls.Add(Me.PathInfoTextBox)
        Me.Controls.Add(Me.LoadPathButton)
        Me.Controls.Add(Me.EnabledCheckBox)
        Me.Controls.Add(Me.pathslist)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "PathForm"
        Me.Opacity = 0.95R
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Paths Manager"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pathslist As System.Windows.Forms.ListBox
    Friend WithEvents EnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LoadPathButton As System.Windows.Forms.Button
    Friend WithEvents PathInfoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PathPTnoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaxValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents PTcloseButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TotalValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CurrentPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ScaleValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents smtext As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
