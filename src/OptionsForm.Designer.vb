<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsForm))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cRandom1 = New System.Windows.Forms.CheckBox
        Me.btn_Edit1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Preset1_Combo = New System.Windows.Forms.ComboBox
        Me.Force1_Combo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Group1_Combo = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lClear = New System.Windows.Forms.Label
        Me.tbClear = New System.Windows.Forms.TrackBar
        Me.lNoise = New System.Windows.Forms.Label
        Me.tbNoise = New System.Windows.Forms.TrackBar
        Me.lSpeed = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbSpeed = New System.Windows.Forms.TrackBar
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rBackground3 = New System.Windows.Forms.RadioButton
        Me.cCopyDesktop = New System.Windows.Forms.CheckBox
        Me.rBackground4 = New System.Windows.Forms.RadioButton
        Me.rBackground2 = New System.Windows.Forms.RadioButton
        Me.rBackground1 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cCopyOnExit = New System.Windows.Forms.CheckBox
        Me.cWrapUV = New System.Windows.Forms.CheckBox
        Me.cUseDepth = New System.Windows.Forms.CheckBox
        Me.btn_Test = New System.Windows.Forms.Button
        Me.btn_OK = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cRandom2 = New System.Windows.Forms.CheckBox
        Me.cUseGroup2 = New System.Windows.Forms.CheckBox
        Me.btn_Edit2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Preset2_Combo = New System.Windows.Forms.ComboBox
        Me.Force2_Combo = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Group2_Combo = New System.Windows.Forms.ComboBox
        Me.btn_About = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.tbClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbNoise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cRandom1)
        Me.GroupBox1.Controls.Add(Me.btn_Edit1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Preset1_Combo)
        Me.GroupBox1.Controls.Add(Me.Force1_Combo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Group1_Combo)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 132)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Effect 1"
        '
        'cRandom1
        '
        Me.cRandom1.AutoSize = True
        Me.cRandom1.Location = New System.Drawing.Point(90, 77)
        Me.cRandom1.Name = "cRandom1"
        Me.cRandom1.Size = New System.Drawing.Size(66, 17)
        Me.cRandom1.TabIndex = 9
        Me.cRandom1.Text = "Random"
        Me.cRandom1.UseVisualStyleBackColor = True
        '
        'btn_Edit1
        '
        Me.btn_Edit1.Location = New System.Drawing.Point(14, 73)
        Me.btn_Edit1.Name = "btn_Edit1"
        Me.btn_Edit1.Size = New System.Drawing.Size(60, 23)
        Me.btn_Edit1.TabIndex = 7
        Me.btn_Edit1.Text = "Edit"
        Me.btn_Edit1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Force"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Preset"
        '
        'Preset1_Combo
        '
        Me.Preset1_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Preset1_Combo.FormattingEnabled = True
        Me.Preset1_Combo.Location = New System.Drawing.Point(49, 46)
        Me.Preset1_Combo.Name = "Preset1_Combo"
        Me.Preset1_Combo.Size = New System.Drawing.Size(107, 21)
        Me.Preset1_Combo.TabIndex = 6
        '
        'Force1_Combo
        '
        Me.Force1_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Force1_Combo.FormattingEnabled = True
        Me.Force1_Combo.Location = New System.Drawing.Point(49, 102)
        Me.Force1_Combo.Name = "Force1_Combo"
        Me.Force1_Combo.Size = New System.Drawing.Size(107, 21)
        Me.Force1_Combo.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Group"
        '
        'Group1_Combo
        '
        Me.Group1_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group1_Combo.FormattingEnabled = True
        Me.Group1_Combo.Location = New System.Drawing.Point(49, 19)
        Me.Group1_Combo.Name = "Group1_Combo"
        Me.Group1_Combo.Size = New System.Drawing.Size(107, 21)
        Me.Group1_Combo.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lClear)
        Me.GroupBox3.Controls.Add(Me.tbClear)
        Me.GroupBox3.Controls.Add(Me.lNoise)
        Me.GroupBox3.Controls.Add(Me.tbNoise)
        Me.GroupBox3.Controls.Add(Me.lSpeed)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.tbSpeed)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(7, 143)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(347, 93)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Control"
        '
        'lClear
        '
        Me.lClear.AutoSize = True
        Me.lClear.Location = New System.Drawing.Point(310, 69)
        Me.lClear.Name = "lClear"
        Me.lClear.Size = New System.Drawing.Size(31, 13)
        Me.lClear.TabIndex = 10
        Me.lClear.Text = "6000"
        '
        'tbClear
        '
        Me.tbClear.AutoSize = False
        Me.tbClear.LargeChange = 100
        Me.tbClear.Location = New System.Drawing.Point(72, 62)
        Me.tbClear.Maximum = 6000
        Me.tbClear.Minimum = 1
        Me.tbClear.Name = "tbClear"
        Me.tbClear.Size = New System.Drawing.Size(232, 26)
        Me.tbClear.TabIndex = 16
        Me.tbClear.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbClear.Value = 3000
        '
        'lNoise
        '
        Me.lNoise.AutoSize = True
        Me.lNoise.Location = New System.Drawing.Point(310, 45)
        Me.lNoise.Name = "lNoise"
        Me.lNoise.Size = New System.Drawing.Size(31, 13)
        Me.lNoise.TabIndex = 8
        Me.lNoise.Text = "6000"
        '
        'tbNoise
        '
        Me.tbNoise.AutoSize = False
        Me.tbNoise.LargeChange = 100
        Me.tbNoise.Location = New System.Drawing.Point(72, 39)
        Me.tbNoise.Maximum = 6000
        Me.tbNoise.Minimum = 1
        Me.tbNoise.Name = "tbNoise"
        Me.tbNoise.Size = New System.Drawing.Size(232, 26)
        Me.tbNoise.TabIndex = 15
        Me.tbNoise.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbNoise.Value = 3000
        '
        'lSpeed
        '
        Me.lSpeed.AutoSize = True
        Me.lSpeed.Location = New System.Drawing.Point(310, 23)
        Me.lSpeed.Name = "lSpeed"
        Me.lSpeed.Size = New System.Drawing.Size(19, 13)
        Me.lSpeed.TabIndex = 6
        Me.lSpeed.Text = "50"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Clear Time"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Randomize"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Speed"
        '
        'tbSpeed
        '
        Me.tbSpeed.AutoSize = False
        Me.tbSpeed.Location = New System.Drawing.Point(72, 16)
        Me.tbSpeed.Maximum = 50
        Me.tbSpeed.Minimum = 1
        Me.tbSpeed.Name = "tbSpeed"
        Me.tbSpeed.Size = New System.Drawing.Size(232, 26)
        Me.tbSpeed.TabIndex = 0
        Me.tbSpeed.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbSpeed.Value = 14
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rBackground3)
        Me.GroupBox4.Controls.Add(Me.cCopyDesktop)
        Me.GroupBox4.Controls.Add(Me.rBackground4)
        Me.GroupBox4.Controls.Add(Me.rBackground2)
        Me.GroupBox4.Controls.Add(Me.rBackground1)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(360, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(95, 131)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Background"
        '
        'rBackground3
        '
        Me.rBackground3.AutoSize = True
        Me.rBackground3.Location = New System.Drawing.Point(6, 67)
        Me.rBackground3.Name = "rBackground3"
        Me.rBackground3.Size = New System.Drawing.Size(55, 17)
        Me.rBackground3.TabIndex = 22
        Me.rBackground3.TabStop = True
        Me.rBackground3.Text = "Colour"
        Me.rBackground3.UseVisualStyleBackColor = True
        '
        'cCopyDesktop
        '
        Me.cCopyDesktop.AutoSize = True
        Me.cCopyDesktop.Location = New System.Drawing.Point(26, 110)
        Me.cCopyDesktop.Name = "cCopyDesktop"
        Me.cCopyDesktop.Size = New System.Drawing.Size(66, 17)
        Me.cCopyDesktop.TabIndex = 21
        Me.cCopyDesktop.Text = "Desktop"
        Me.cCopyDesktop.UseVisualStyleBackColor = True
        '
        'rBackground4
        '
        Me.rBackground4.AutoSize = True
        Me.rBackground4.Location = New System.Drawing.Point(6, 90)
        Me.rBackground4.Name = "rBackground4"
        Me.rBackground4.Size = New System.Drawing.Size(69, 17)
        Me.rBackground4.TabIndex = 20
        Me.rBackground4.TabStop = True
        Me.rBackground4.Text = "Clipboard"
        Me.rBackground4.UseVisualStyleBackColor = True
        '
        'rBackground2
        '
        Me.rBackground2.AutoSize = True
        Me.rBackground2.Location = New System.Drawing.Point(6, 44)
        Me.rBackground2.Name = "rBackground2"
        Me.rBackground2.Size = New System.Drawing.Size(48, 17)
        Me.rBackground2.TabIndex = 18
        Me.rBackground2.TabStop = True
        Me.rBackground2.Text = "Light"
        Me.rBackground2.UseVisualStyleBackColor = True
        '
        'rBackground1
        '
        Me.rBackground1.AutoSize = True
        Me.rBackground1.Location = New System.Drawing.Point(6, 21)
        Me.rBackground1.Name = "rBackground1"
        Me.rBackground1.Size = New System.Drawing.Size(48, 17)
        Me.rBackground1.TabIndex = 17
        Me.rBackground1.TabStop = True
        Me.rBackground1.Text = "Dark"
        Me.rBackground1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cCopyOnExit)
        Me.GroupBox5.Controls.Add(Me.cWrapUV)
        Me.GroupBox5.Controls.Add(Me.cUseDepth)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(360, 143)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(95, 94)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Misc"
        '
        'cCopyOnExit
        '
        Me.cCopyOnExit.AutoSize = True
        Me.cCopyOnExit.Location = New System.Drawing.Point(6, 69)
        Me.cCopyOnExit.Name = "cCopyOnExit"
        Me.cCopyOnExit.Size = New System.Drawing.Size(85, 17)
        Me.cCopyOnExit.TabIndex = 24
        Me.cCopyOnExit.Text = "Copy on Exit"
        Me.cCopyOnExit.UseVisualStyleBackColor = True
        '
        'cWrapUV
        '
        Me.cWrapUV.AutoSize = True
        Me.cWrapUV.Location = New System.Drawing.Point(6, 45)
        Me.cWrapUV.Name = "cWrapUV"
        Me.cWrapUV.Size = New System.Drawing.Size(70, 17)
        Me.cWrapUV.TabIndex = 23
        Me.cWrapUV.Text = "Wrap UV"
        Me.cWrapUV.UseVisualStyleBackColor = True
        '
        'cUseDepth
        '
        Me.cUseDepth.AutoSize = True
        Me.cUseDepth.Location = New System.Drawing.Point(6, 22)
        Me.cUseDepth.Name = "cUseDepth"
        Me.cUseDepth.Size = New System.Drawing.Size(77, 17)
        Me.cUseDepth.TabIndex = 22
        Me.cUseDepth.Text = "Use Depth"
        Me.cUseDepth.UseVisualStyleBackColor = True
        '
        'btn_Test
        '
        Me.btn_Test.Location = New System.Drawing.Point(380, 243)
        Me.btn_Test.Name = "btn_Test"
        Me.btn_Test.Size = New System.Drawing.Size(75, 23)
        Me.btn_Test.TabIndex = 3
        Me.btn_Test.Text = "Test"
        Me.btn_Test.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(218, 243)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.TabIndex = 1
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Location = New System.Drawing.Point(299, 243)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cRandom2)
        Me.GroupBox2.Controls.Add(Me.cUseGroup2)
        Me.GroupBox2.Controls.Add(Me.btn_Edit2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Preset2_Combo)
        Me.GroupBox2.Controls.Add(Me.Force2_Combo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Group2_Combo)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(181, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(173, 132)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "     Effect 2"
        '
        'cRandom2
        '
        Me.cRandom2.AutoSize = True
        Me.cRandom2.Location = New System.Drawing.Point(89, 77)
        Me.cRandom2.Name = "cRandom2"
        Me.cRandom2.Size = New System.Drawing.Size(66, 17)
        Me.cRandom2.TabIndex = 15
        Me.cRandom2.Text = "Random"
        Me.cRandom2.UseVisualStyleBackColor = True
        '
        'cUseGroup2
        '
        Me.cUseGroup2.AutoSize = True
        Me.cUseGroup2.BackColor = System.Drawing.Color.Transparent
        Me.cUseGroup2.Location = New System.Drawing.Point(4, 1)
        Me.cUseGroup2.Name = "cUseGroup2"
        Me.cUseGroup2.Size = New System.Drawing.Size(15, 14)
        Me.cUseGroup2.TabIndex = 13
        Me.cUseGroup2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cUseGroup2.UseVisualStyleBackColor = False
        '
        'btn_Edit2
        '
        Me.btn_Edit2.Location = New System.Drawing.Point(14, 73)
        Me.btn_Edit2.Name = "btn_Edit2"
        Me.btn_Edit2.Size = New System.Drawing.Size(60, 23)
        Me.btn_Edit2.TabIndex = 11
        Me.btn_Edit2.Text = "Edit"
        Me.btn_Edit2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Force"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Preset"
        '
        'Preset2_Combo
        '
        Me.Preset2_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Preset2_Combo.FormattingEnabled = True
        Me.Preset2_Combo.Location = New System.Drawing.Point(49, 46)
        Me.Preset2_Combo.Name = "Preset2_Combo"
        Me.Preset2_Combo.Size = New System.Drawing.Size(107, 21)
        Me.Preset2_Combo.TabIndex = 10
        '
        'Force2_Combo
        '
        Me.Force2_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Force2_Combo.FormattingEnabled = True
        Me.Force2_Combo.Location = New System.Drawing.Point(49, 102)
        Me.Force2_Combo.Name = "Force2_Combo"
        Me.Force2_Combo.Size = New System.Drawing.Size(106, 21)
        Me.Force2_Combo.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Group"
        '
        'Group2_Combo
        '
        Me.Group2_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group2_Combo.FormattingEnabled = True
        Me.Group2_Combo.Location = New System.Drawing.Point(49, 19)
        Me.Group2_Combo.Name = "Group2_Combo"
        Me.Group2_Combo.Size = New System.Drawing.Size(107, 21)
        Me.Group2_Combo.TabIndex = 9
        '
        'btn_About
        '
        Me.btn_About.Location = New System.Drawing.Point(7, 242)
        Me.btn_About.Name = "btn_About"
        Me.btn_About.Size = New System.Drawing.Size(121, 23)
        Me.btn_About.TabIndex = 23
        Me.btn_About.Text = "About TweakMPE"
        Me.btn_About.UseVisualStyleBackColor = True
        '
        'OptionsForm
        '
        Me.AcceptButton = Me.btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Cancel
        Me.ClientSize = New System.Drawing.Size(462, 273)
        Me.Controls.Add(Me.btn_About)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Test)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.Text = "Tweak Maya Paint Effects"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.tbClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbNoise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents backgroundImageOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Force1_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Preset1_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Group1_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbSpeed As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rBackground2 As System.Windows.Forms.RadioButton
    Friend WithEvents rBackground1 As System.Windows.Forms.RadioButton
    Friend WithEvents rBackground4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cUseDepth As System.Windows.Forms.CheckBox
    Friend WithEvents cWrapUV As System.Windows.Forms.CheckBox
    Friend WithEvents cCopyOnExit As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Test As System.Windows.Forms.Button
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Edit1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cUseGroup2 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Edit2 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Force2_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Preset2_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Group2_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cCopyDesktop As System.Windows.Forms.CheckBox
    Friend WithEvents lClear As System.Windows.Forms.Label
    Friend WithEvents tbClear As System.Windows.Forms.TrackBar
    Friend WithEvents lNoise As System.Windows.Forms.Label
    Friend WithEvents tbNoise As System.Windows.Forms.TrackBar
    Friend WithEvents lSpeed As System.Windows.Forms.Label
    Friend WithEvents rBackground3 As System.Windows.Forms.RadioButton
    Friend WithEvents cRandom1 As System.Windows.Forms.CheckBox
    Friend WithEvents cRandom2 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_About As System.Windows.Forms.Button
End Class
