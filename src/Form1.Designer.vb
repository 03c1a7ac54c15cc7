<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.showOutputFile = New System.Windows.Forms.Button()
        Me.showInputFile = New System.Windows.Forms.Button()
        Me.OutputFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.browseInputFile = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.InputFile = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DefaultExt = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Gsi16 = New System.Windows.Forms.RadioButton()
        Me.Gsi8 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Ascii2Gsi = New System.Windows.Forms.RadioButton()
        Me.Gsi2Ascii = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.doProcess = New System.Windows.Forms.Button()
        Me.doExit = New System.Windows.Forms.Button()
        Me.doAbout = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(471, 139)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.showOutputFile)
        Me.TabPage1.Controls.Add(Me.showInputFile)
        Me.TabPage1.Controls.Add(Me.OutputFile)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.browseInputFile)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.InputFile)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(463, 113)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Datoteka"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'showOutputFile
        '
        Me.showOutputFile.Location = New System.Drawing.Point(427, 46)
        Me.showOutputFile.Name = "showOutputFile"
        Me.showOutputFile.Size = New System.Drawing.Size(24, 23)
        Me.showOutputFile.TabIndex = 11
        Me.showOutputFile.Text = ">"
        Me.ToolTip1.SetToolTip(Me.showOutputFile, "Poglej izhodno datoteko")
        Me.showOutputFile.UseVisualStyleBackColor = True
        '
        'showInputFile
        '
        Me.showInputFile.Location = New System.Drawing.Point(427, 15)
        Me.showInputFile.Name = "showInputFile"
        Me.showInputFile.Size = New System.Drawing.Size(24, 23)
        Me.showInputFile.TabIndex = 10
        Me.showInputFile.Text = ">"
        Me.ToolTip1.SetToolTip(Me.showInputFile, "Poglej vhodno datoteko")
        Me.showInputFile.UseVisualStyleBackColor = True
        '
        'OutputFile
        '
        Me.OutputFile.Location = New System.Drawing.Point(71, 48)
        Me.OutputFile.Name = "OutputFile"
        Me.OutputFile.Size = New System.Drawing.Size(320, 20)
        Me.OutputFile.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Izhodna"
        '
        'browseInputFile
        '
        Me.browseInputFile.Location = New System.Drawing.Point(397, 15)
        Me.browseInputFile.Name = "browseInputFile"
        Me.browseInputFile.Size = New System.Drawing.Size(24, 23)
        Me.browseInputFile.TabIndex = 7
        Me.browseInputFile.Text = "..."
        Me.ToolTip1.SetToolTip(Me.browseInputFile, "Izberi vhodno datoteko")
        Me.browseInputFile.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Vhodna"
        '
        'InputFile
        '
        Me.InputFile.Location = New System.Drawing.Point(71, 17)
        Me.InputFile.Name = "InputFile"
        Me.InputFile.Size = New System.Drawing.Size(320, 20)
        Me.InputFile.TabIndex = 5
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.DefaultExt)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(463, 113)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Nastavitve"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DefaultExt
        '
        Me.DefaultExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DefaultExt.FormattingEnabled = True
        Me.DefaultExt.Items.AddRange(New Object() {"txt", "koo", "toc"})
        Me.DefaultExt.Location = New System.Drawing.Point(200, 77)
        Me.DefaultExt.Name = "DefaultExt"
        Me.DefaultExt.Size = New System.Drawing.Size(80, 21)
        Me.DefaultExt.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.DefaultExt, "Izberi privzeto končnico besedilne datoteke.")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Gsi16)
        Me.GroupBox2.Controls.Add(Me.Gsi8)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(237, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(220, 50)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tip datoteke GSI"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Izberi tip datoteke GSI.")
        '
        'Gsi16
        '
        Me.Gsi16.AutoSize = True
        Me.Gsi16.Checked = True
        Me.Gsi16.Location = New System.Drawing.Point(120, 21)
        Me.Gsi16.Name = "Gsi16"
        Me.Gsi16.Size = New System.Drawing.Size(58, 17)
        Me.Gsi16.TabIndex = 41
        Me.Gsi16.TabStop = True
        Me.Gsi16.Text = "GSI-16"
        Me.Gsi16.UseVisualStyleBackColor = True
        '
        'Gsi8
        '
        Me.Gsi8.AutoSize = True
        Me.Gsi8.Location = New System.Drawing.Point(11, 21)
        Me.Gsi8.Name = "Gsi8"
        Me.Gsi8.Size = New System.Drawing.Size(52, 17)
        Me.Gsi8.TabIndex = 40
        Me.Gsi8.Text = "GSI-8"
        Me.Gsi8.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Ascii2Gsi)
        Me.GroupBox1.Controls.Add(Me.Gsi2Ascii)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 50)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vrsta pretvorbe"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "Izberi vrsto pretvorbe.")
        '
        'Ascii2Gsi
        '
        Me.Ascii2Gsi.AutoSize = True
        Me.Ascii2Gsi.Location = New System.Drawing.Point(120, 21)
        Me.Ascii2Gsi.Name = "Ascii2Gsi"
        Me.Ascii2Gsi.Size = New System.Drawing.Size(82, 17)
        Me.Ascii2Gsi.TabIndex = 43
        Me.Ascii2Gsi.Text = "ASCII v GSI"
        Me.Ascii2Gsi.UseVisualStyleBackColor = True
        '
        'Gsi2Ascii
        '
        Me.Gsi2Ascii.AutoSize = True
        Me.Gsi2Ascii.Checked = True
        Me.Gsi2Ascii.Location = New System.Drawing.Point(11, 21)
        Me.Gsi2Ascii.Name = "Gsi2Ascii"
        Me.Gsi2Ascii.Size = New System.Drawing.Size(82, 17)
        Me.Gsi2Ascii.TabIndex = 42
        Me.Gsi2Ascii.TabStop = True
        Me.Gsi2Ascii.Text = "GSI v ASCII"
        Me.Gsi2Ascii.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Privzeta končnica datoteke ASCII"
        '
        'doProcess
        '
        Me.doProcess.Location = New System.Drawing.Point(216, 167)
        Me.doProcess.Name = "doProcess"
        Me.doProcess.Size = New System.Drawing.Size(75, 23)
        Me.doProcess.TabIndex = 6
        Me.doProcess.Text = "&Pretvorba"
        Me.ToolTip1.SetToolTip(Me.doProcess, "Pripravi izhodno datoteko")
        Me.doProcess.UseVisualStyleBackColor = True
        '
        'doExit
        '
        Me.doExit.Location = New System.Drawing.Point(311, 167)
        Me.doExit.Name = "doExit"
        Me.doExit.Size = New System.Drawing.Size(75, 23)
        Me.doExit.TabIndex = 7
        Me.doExit.Text = "&Izhod"
        Me.ToolTip1.SetToolTip(Me.doExit, "Izhod iz programa")
        Me.doExit.UseVisualStyleBackColor = True
        '
        'doAbout
        '
        Me.doAbout.Location = New System.Drawing.Point(408, 167)
        Me.doAbout.Name = "doAbout"
        Me.doAbout.Size = New System.Drawing.Size(75, 23)
        Me.doAbout.TabIndex = 8
        Me.doAbout.Text = "&O programu"
        Me.ToolTip1.SetToolTip(Me.doAbout, "Informacije o programu")
        Me.doAbout.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Pomoč"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Besedilo|*.txt|KOO|*.koo|TOC|*.toc|Leica GSI|*.gsi|Vse datoteke|*.*"
        Me.OpenFileDialog1.FilterIndex = 5
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.OpenFileDialog1.Title = "Izberi vhodno datoteko"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 203)
        Me.Controls.Add(Me.doAbout)
        Me.Controls.Add(Me.doExit)
        Me.Controls.Add(Me.doProcess)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Evrenex - GSI Pretvornik"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents OutputFile As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents browseInputFile As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents InputFile As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents doProcess As System.Windows.Forms.Button
    Friend WithEvents doExit As System.Windows.Forms.Button
    Friend WithEvents doAbout As System.Windows.Forms.Button
    Friend WithEvents showInputFile As System.Windows.Forms.Button
    Friend WithEvents showOutputFile As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Ascii2Gsi As System.Windows.Forms.RadioButton
    Friend WithEvents Gsi2Ascii As System.Windows.Forms.RadioButton
    Friend WithEvents Gsi16 As System.Windows.Forms.RadioButton
    Friend WithEvents Gsi8 As System.Windows.Forms.RadioButton
    Friend WithEvents DefaultExt As System.Windows.Forms.ComboBox

End Class
