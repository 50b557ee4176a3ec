<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Form))
        Me.Cmd_New_File = New System.Windows.Forms.Button
        Me.EngMet = New System.Windows.Forms.GroupBox
        Me.Met_Opt = New System.Windows.Forms.RadioButton
        Me.Eng_Opt = New System.Windows.Forms.RadioButton
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.Btn_Exit = New System.Windows.Forms.Button
        Me.Main_Menu = New System.Windows.Forms.MenuStrip
        Me.Mnu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu_About = New System.Windows.Forms.ToolStripMenuItem
        Me.Cmd_Open_File = New System.Windows.Forms.Button
        Me.Cmd_Drainage = New System.Windows.Forms.Button
        Me.Cmd_Embankment = New System.Windows.Forms.Button
        Me.Cmd_Save_File = New System.Windows.Forms.Button
        Me.Cmd_SaveAs_File = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.RecoverBox = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Cmd_No = New System.Windows.Forms.Button
        Me.Cmd_Yes = New System.Windows.Forms.Button
        Me.EngMet.SuspendLayout()
        Me.Main_Menu.SuspendLayout()
        Me.RecoverBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cmd_New_File
        '
        Me.Cmd_New_File.BackColor = System.Drawing.Color.Gainsboro
        Me.Cmd_New_File.Location = New System.Drawing.Point(38, 144)
        Me.Cmd_New_File.Margin = New System.Windows.Forms.Padding(4)
        Me.Cmd_New_File.Name = "Cmd_New_File"
        Me.Cmd_New_File.Size = New System.Drawing.Size(260, 30)
        Me.Cmd_New_File.TabIndex = 3
        Me.Cmd_New_File.Text = "Start a New Data File"
        Me.Cmd_New_File.UseVisualStyleBackColor = False
        '
        'EngMet
        '
        Me.EngMet.Controls.Add(Me.Met_Opt)
        Me.EngMet.Controls.Add(Me.Eng_Opt)
        Me.EngMet.Location = New System.Drawing.Point(150, 28)
        Me.EngMet.Margin = New System.Windows.Forms.Padding(4)
        Me.EngMet.Name = "EngMet"
        Me.EngMet.Padding = New System.Windows.Forms.Padding(4)
        Me.EngMet.Size = New System.Drawing.Size(316, 68)
        Me.EngMet.TabIndex = 0
        Me.EngMet.TabStop = False
        Me.EngMet.Text = "English or Metric"
        '
        'Met_Opt
        '
        Me.Met_Opt.AutoSize = True
        Me.Met_Opt.Location = New System.Drawing.Point(165, 34)
        Me.Met_Opt.Margin = New System.Windows.Forms.Padding(4)
        Me.Met_Opt.Name = "Met_Opt"
        Me.Met_Opt.Size = New System.Drawing.Size(95, 20)
        Me.Met_Opt.TabIndex = 2
        Me.Met_Opt.Text = "Metric - SI"
        Me.Met_Opt.UseVisualStyleBackColor = True
        '
        'Eng_Opt
        '
        Me.Eng_Opt.AutoSize = True
        Me.Eng_Opt.BackColor = System.Drawing.Color.SkyBlue
        Me.Eng_Opt.Checked = True
        Me.Eng_Opt.Location = New System.Drawing.Point(11, 33)
        Me.Eng_Opt.Margin = New System.Windows.Forms.Padding(4)
        Me.Eng_Opt.Name = "Eng_Opt"
        Me.Eng_Opt.Size = New System.Drawing.Size(133, 20)
        Me.Eng_Opt.TabIndex = 1
        Me.Eng_Opt.TabStop = True
        Me.Eng_Opt.Text = "English - non SI"
        Me.Eng_Opt.UseVisualStyleBackColor = False
        '
        'CMDialog1Open
        '
        Me.CMDialog1Open.FileName = "OpenFileDialog1"
        '
        'Btn_Exit
        '
        Me.Btn_Exit.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_Exit.Location = New System.Drawing.Point(175, 333)
        Me.Btn_Exit.Name = "Btn_Exit"
        Me.Btn_Exit.Size = New System.Drawing.Size(260, 30)
        Me.Btn_Exit.TabIndex = 9
        Me.Btn_Exit.Text = "Exit ZalriTo"
        Me.Btn_Exit.UseVisualStyleBackColor = False
        '
        'Main_Menu
        '
        Me.Main_Menu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_Help, Me.Mnu_About})
        Me.Main_Menu.Location = New System.Drawing.Point(0, 0)
        Me.Main_Menu.Name = "Main_Menu"
        Me.Main_Menu.Size = New System.Drawing.Size(601, 24)
        Me.Main_Menu.TabIndex = 8
        Me.Main_Menu.Text = "Help"
        '
        'Mnu_Help
        '
        Me.Mnu_Help.Name = "Mnu_Help"
        Me.Mnu_Help.Size = New System.Drawing.Size(45, 20)
        Me.Mnu_Help.Text = "Help"
        '
        'Mnu_About
        '
        Me.Mnu_About.Name = "Mnu_About"
        Me.Mnu_About.Size = New System.Drawing.Size(53, 20)
        Me.Mnu_About.Text = "About"
        '
        'Cmd_Open_File
        '
        Me.Cmd_Open_File.BackColor = System.Drawing.Color.Gainsboro
        Me.Cmd_Open_File.Location = New System.Drawing.Point(327, 144)
        Me.Cmd_Open_File.Name = "Cmd_Open_File"
        Me.Cmd_Open_File.Size = New System.Drawing.Size(260, 30)
        Me.Cmd_Open_File.TabIndex = 4
        Me.Cmd_Open_File.Text = "Open an Existing Data File"
        Me.Cmd_Open_File.UseVisualStyleBackColor = False
        '
        'Cmd_Drainage
        '
        Me.Cmd_Drainage.BackColor = System.Drawing.Color.Gainsboro
        Me.Cmd_Drainage.Location = New System.Drawing.Point(38, 200)
        Me.Cmd_Drainage.Name = "Cmd_Drainage"
        Me.Cmd_Drainage.Size = New System.Drawing.Size(260, 30)
        Me.Cmd_Drainage.TabIndex = 5
        Me.Cmd_Drainage.Text = "Drainage Data and Plot"
        Me.Cmd_Drainage.UseVisualStyleBackColor = False
        '
        'Cmd_Embankment
        '
        Me.Cmd_Embankment.BackColor = System.Drawing.Color.Gainsboro
        Me.Cmd_Embankment.Location = New System.Drawing.Point(327, 200)
        Me.Cmd_Embankment.Name = "Cmd_Embankment"
        Me.Cmd_Embankment.Size = New System.Drawing.Size(260, 30)
        Me.Cmd_Embankment.TabIndex = 6
        Me.Cmd_Embankment.Text = "Embankment Data and Plot"
        Me.Cmd_Embankment.UseVisualStyleBackColor = False
        '
        'Cmd_Save_File
        '
        Me.Cmd_Save_File.BackColor = System.Drawing.Color.Gainsboro
        Me.Cmd_Save_File.Location = New System.Drawing.Point(38, 268)
        Me.Cmd_Save_File.Name = "Cmd_Save_File"
        Me.Cmd_Save_File.Size = New System.Drawing.Size(260, 30)
        Me.Cmd_Save_File.TabIndex = 7
        Me.Cmd_Save_File.Text = "Save Opened Data File"
        Me.Cmd_Save_File.UseVisualStyleBackColor = False
        '
        'Cmd_SaveAs_File
        '
        Me.Cmd_SaveAs_File.BackColor = System.Drawing.Color.Gainsboro
        Me.Cmd_SaveAs_File.Location = New System.Drawing.Point(327, 268)
        Me.Cmd_SaveAs_File.Name = "Cmd_SaveAs_File"
        Me.Cmd_SaveAs_File.Size = New System.Drawing.Size(260, 30)
        Me.Cmd_SaveAs_File.TabIndex = 8
        Me.Cmd_SaveAs_File.Text = "Save Data File AS"
        Me.Cmd_SaveAs_File.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(47, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(529, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RecoverBox
        '
        Me.RecoverBox.BackColor = System.Drawing.Color.Red
        Me.RecoverBox.Controls.Add(Me.Label4)
        Me.RecoverBox.Controls.Add(Me.Label2)
        Me.RecoverBox.Controls.Add(Me.Label3)
        Me.RecoverBox.Controls.Add(Me.Cmd_No)
        Me.RecoverBox.Controls.Add(Me.Cmd_Yes)
        Me.RecoverBox.Location = New System.Drawing.Point(9, 109)
        Me.RecoverBox.Name = "RecoverBox"
        Me.RecoverBox.Size = New System.Drawing.Size(578, 256)
        Me.RecoverBox.TabIndex = 11
        Me.RecoverBox.TabStop = False
        Me.RecoverBox.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(536, 25)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "To recover last data - first select English - non SI  or Metric - SI"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(20, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(536, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Do you want to try to recover the last work file?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(20, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(536, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Last time the program was run, it was not exited properly."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cmd_No
        '
        Me.Cmd_No.BackColor = System.Drawing.Color.White
        Me.Cmd_No.Location = New System.Drawing.Point(315, 191)
        Me.Cmd_No.Name = "Cmd_No"
        Me.Cmd_No.Size = New System.Drawing.Size(112, 37)
        Me.Cmd_No.TabIndex = 2
        Me.Cmd_No.Text = "NO"
        Me.Cmd_No.UseVisualStyleBackColor = False
        '
        'Cmd_Yes
        '
        Me.Cmd_Yes.BackColor = System.Drawing.Color.White
        Me.Cmd_Yes.Location = New System.Drawing.Point(102, 190)
        Me.Cmd_Yes.Name = "Cmd_Yes"
        Me.Cmd_Yes.Size = New System.Drawing.Size(128, 36)
        Me.Cmd_Yes.TabIndex = 1
        Me.Cmd_Yes.Text = "YES"
        Me.Cmd_Yes.UseVisualStyleBackColor = False
        '
        'Main_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(601, 388)
        Me.ControlBox = False
        Me.Controls.Add(Me.RecoverBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Cmd_SaveAs_File)
        Me.Controls.Add(Me.Cmd_Save_File)
        Me.Controls.Add(Me.Cmd_Embankment)
        Me.Controls.Add(Me.Cmd_Drainage)
        Me.Controls.Add(Me.Cmd_Open_File)
        Me.Controls.Add(Me.Btn_Exit)
        Me.Controls.Add(Me.EngMet)
        Me.Controls.Add(Me.Cmd_New_File)
        Me.Controls.Add(Me.Main_Menu)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Main_Menu
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main_Form"
        Me.Text = "Main_Form"
        Me.EngMet.ResumeLayout(False)
        Me.EngMet.PerformLayout()
        Me.Main_Menu.ResumeLayout(False)
        Me.Main_Menu.PerformLayout()
        Me.RecoverBox.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cmd_New_File As System.Windows.Forms.Button
    Friend WithEvents EngMet As System.Windows.Forms.GroupBox
    Friend WithEvents Met_Opt As System.Windows.Forms.RadioButton
    Friend WithEvents Eng_Opt As System.Windows.Forms.RadioButton
    Friend WithEvents CMDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Btn_Exit As System.Windows.Forms.Button
    Friend WithEvents Main_Menu As System.Windows.Forms.MenuStrip
    Friend WithEvents Mnu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cmd_Open_File As System.Windows.Forms.Button
    Friend WithEvents Cmd_Drainage As System.Windows.Forms.Button
    Friend WithEvents Cmd_Embankment As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save_File As System.Windows.Forms.Button
    Friend WithEvents Cmd_SaveAs_File As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents RecoverBox As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_No As System.Windows.Forms.Button
    Friend WithEvents Cmd_Yes As System.Windows.Forms.Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
