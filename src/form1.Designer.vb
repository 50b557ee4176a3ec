<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form1
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Del_Drain_Rec As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Mnu_Build_Ipf_Files As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Mnu_Help As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents SpinUp2 As System.Windows.Forms.Button
	Public WithEvents SpinDown2 As System.Windows.Forms.Button
	Public WithEvents SpinUp1 As System.Windows.Forms.Button
	Public WithEvents SpinDown1 As System.Windows.Forms.Button
	Public WithEvents Cmd_Previous_Header As System.Windows.Forms.Button
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents PTYPE As System.Windows.Forms.ComboBox
	Public WithEvents s2 As System.Windows.Forms.TextBox
	Public WithEvents s1 As System.Windows.Forms.TextBox
	Public WithEvents remarks As System.Windows.Forms.TextBox
	Public WithEvents Cmd_NoSave_Quit As System.Windows.Forms.Button
	Public WithEvents Cmd_Save_Quit As System.Windows.Forms.Button
	Public WithEvents Project1 As System.Windows.Forms.TextBox
	Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.remarks = New System.Windows.Forms.TextBox
Me.Project1 = New System.Windows.Forms.TextBox
Me.MainMenu1 = New System.Windows.Forms.MenuStrip
Me.Del_Drain_Rec = New System.Windows.Forms.ToolStripMenuItem
Me.Mnu_Build_Ipf_Files = New System.Windows.Forms.ToolStripMenuItem
Me.Mnu_Help = New System.Windows.Forms.ToolStripMenuItem
Me.Mnu_Return = New System.Windows.Forms.ToolStripMenuItem
Me.SpinUp2 = New System.Windows.Forms.Button
Me.SpinDown2 = New System.Windows.Forms.Button
Me.SpinUp1 = New System.Windows.Forms.Button
Me.SpinDown1 = New System.Windows.Forms.Button
Me.Cmd_Previous_Header = New System.Windows.Forms.Button
Me.Combo1 = New System.Windows.Forms.ComboBox
Me.PTYPE = New System.Windows.Forms.ComboBox
Me.s2 = New System.Windows.Forms.TextBox
Me.s1 = New System.Windows.Forms.TextBox
Me.Cmd_NoSave_Quit = New System.Windows.Forms.Button
Me.Cmd_Save_Quit = New System.Windows.Forms.Button
Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
Me.Label23 = New System.Windows.Forms.Label
Me.Label24 = New System.Windows.Forms.Label
Me.Label17 = New System.Windows.Forms.Label
Me.Label13 = New System.Windows.Forms.Label
Me.Label12 = New System.Windows.Forms.Label
Me.Label6 = New System.Windows.Forms.Label
Me.Label9 = New System.Windows.Forms.Label
Me.Label8 = New System.Windows.Forms.Label
Me.Label7 = New System.Windows.Forms.Label
Me.Label11 = New System.Windows.Forms.Label
Me.Label3 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Label16 = New System.Windows.Forms.Label
Me.Label15 = New System.Windows.Forms.Label
Me.Label5 = New System.Windows.Forms.Label
Me.Label4 = New System.Windows.Forms.Label
Me.PLength = New FarPoint.Win.Input.FpDouble
Me.Psize = New FarPoint.Win.Input.FpInteger
Me.Tos1 = New FarPoint.Win.Input.FpDouble
Me.Fos1 = New FarPoint.Win.Input.FpDouble
Me.Bos1 = New FarPoint.Win.Input.FpDouble
Me.Tos2 = New FarPoint.Win.Input.FpDouble
Me.Fos2 = New FarPoint.Win.Input.FpDouble
Me.Bos2 = New FarPoint.Win.Input.FpDouble
Me.LongTip = New System.Windows.Forms.Label
Me.MainMenu1.SuspendLayout()
Me.SuspendLayout()
'
'remarks
'
Me.remarks.AcceptsReturn = True
Me.remarks.BackColor = System.Drawing.SystemColors.Window
Me.remarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.remarks.Cursor = System.Windows.Forms.Cursors.IBeam
Me.remarks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.remarks.ForeColor = System.Drawing.SystemColors.WindowText
Me.remarks.Location = New System.Drawing.Point(320, 51)
Me.remarks.Margin = New System.Windows.Forms.Padding(4)
Me.remarks.MaxLength = 40
Me.remarks.Name = "remarks"
Me.remarks.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.remarks.Size = New System.Drawing.Size(394, 22)
Me.remarks.TabIndex = 1
Me.remarks.Text = "aaaaaaaaaaaa"
Me.ToolTip1.SetToolTip(Me.remarks, "Descriptive remark")
'
'Project1
'
Me.Project1.AcceptsReturn = True
Me.Project1.BackColor = System.Drawing.SystemColors.Window
Me.Project1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Project1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Project1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Project1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Project1.Location = New System.Drawing.Point(22, 51)
Me.Project1.Margin = New System.Windows.Forms.Padding(4)
Me.Project1.MaxLength = 11
Me.Project1.Name = "Project1"
Me.Project1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Project1.Size = New System.Drawing.Size(128, 22)
Me.Project1.TabIndex = 0
Me.ToolTip1.SetToolTip(Me.Project1, "Project Number")
'
'MainMenu1
'
Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Del_Drain_Rec, Me.Mnu_Build_Ipf_Files, Me.Mnu_Help, Me.Mnu_Return})
Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
Me.MainMenu1.Name = "MainMenu1"
Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
Me.MainMenu1.Size = New System.Drawing.Size(744, 24)
Me.MainMenu1.TabIndex = 47
'
'Del_Drain_Rec
'
Me.Del_Drain_Rec.Name = "Del_Drain_Rec"
Me.Del_Drain_Rec.Size = New System.Drawing.Size(135, 20)
Me.Del_Drain_Rec.Text = "Delete Current Record"
'
'Mnu_Build_Ipf_Files
'
Me.Mnu_Build_Ipf_Files.Name = "Mnu_Build_Ipf_Files"
Me.Mnu_Build_Ipf_Files.Size = New System.Drawing.Size(88, 20)
Me.Mnu_Build_Ipf_Files.Text = "&Prepare Plots"
'
'Mnu_Help
'
Me.Mnu_Help.Name = "Mnu_Help"
Me.Mnu_Help.Size = New System.Drawing.Size(44, 20)
Me.Mnu_Help.Text = "&Help"
'
'Mnu_Return
'
Me.Mnu_Return.Name = "Mnu_Return"
Me.Mnu_Return.Size = New System.Drawing.Size(54, 20)
Me.Mnu_Return.Text = "Return"
'
'SpinUp2
'
Me.SpinUp2.BackColor = System.Drawing.Color.LightGray
Me.SpinUp2.Cursor = System.Windows.Forms.Cursors.Default
Me.SpinUp2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SpinUp2.ForeColor = System.Drawing.SystemColors.ControlText
Me.SpinUp2.Location = New System.Drawing.Point(531, 421)
Me.SpinUp2.Margin = New System.Windows.Forms.Padding(4)
Me.SpinUp2.Name = "SpinUp2"
Me.SpinUp2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SpinUp2.Size = New System.Drawing.Size(26, 25)
Me.SpinUp2.TabIndex = 46
Me.SpinUp2.Text = ">"
Me.SpinUp2.UseVisualStyleBackColor = False
'
'SpinDown2
'
Me.SpinDown2.BackColor = System.Drawing.Color.LightGray
Me.SpinDown2.Cursor = System.Windows.Forms.Cursors.Default
Me.SpinDown2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SpinDown2.ForeColor = System.Drawing.SystemColors.ControlText
Me.SpinDown2.Location = New System.Drawing.Point(489, 421)
Me.SpinDown2.Margin = New System.Windows.Forms.Padding(4)
Me.SpinDown2.Name = "SpinDown2"
Me.SpinDown2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SpinDown2.Size = New System.Drawing.Size(26, 25)
Me.SpinDown2.TabIndex = 45
Me.SpinDown2.Text = "<"
Me.SpinDown2.UseVisualStyleBackColor = False
'
'SpinUp1
'
Me.SpinUp1.BackColor = System.Drawing.Color.LightGray
Me.SpinUp1.Cursor = System.Windows.Forms.Cursors.Default
Me.SpinUp1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SpinUp1.ForeColor = System.Drawing.SystemColors.ControlText
Me.SpinUp1.Location = New System.Drawing.Point(531, 373)
Me.SpinUp1.Margin = New System.Windows.Forms.Padding(4)
Me.SpinUp1.Name = "SpinUp1"
Me.SpinUp1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SpinUp1.Size = New System.Drawing.Size(26, 26)
Me.SpinUp1.TabIndex = 44
Me.SpinUp1.Text = ">"
Me.SpinUp1.UseVisualStyleBackColor = False
'
'SpinDown1
'
Me.SpinDown1.BackColor = System.Drawing.Color.LightGray
Me.SpinDown1.Cursor = System.Windows.Forms.Cursors.Default
Me.SpinDown1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.SpinDown1.ForeColor = System.Drawing.SystemColors.ControlText
Me.SpinDown1.Location = New System.Drawing.Point(489, 374)
Me.SpinDown1.Margin = New System.Windows.Forms.Padding(4)
Me.SpinDown1.Name = "SpinDown1"
Me.SpinDown1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SpinDown1.Size = New System.Drawing.Size(26, 25)
Me.SpinDown1.TabIndex = 43
Me.SpinDown1.Text = "<"
Me.SpinDown1.UseVisualStyleBackColor = False
'
'Cmd_Previous_Header
'
Me.Cmd_Previous_Header.BackColor = System.Drawing.Color.LightGray
Me.Cmd_Previous_Header.Cursor = System.Windows.Forms.Cursors.Default
Me.Cmd_Previous_Header.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Cmd_Previous_Header.ForeColor = System.Drawing.SystemColors.ControlText
Me.Cmd_Previous_Header.Location = New System.Drawing.Point(164, 52)
Me.Cmd_Previous_Header.Margin = New System.Windows.Forms.Padding(4)
Me.Cmd_Previous_Header.Name = "Cmd_Previous_Header"
Me.Cmd_Previous_Header.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cmd_Previous_Header.Size = New System.Drawing.Size(108, 29)
Me.Cmd_Previous_Header.TabIndex = 32
Me.Cmd_Previous_Header.Text = "Copy Previous"
Me.Cmd_Previous_Header.UseVisualStyleBackColor = False
'
'Combo1
'
Me.Combo1.BackColor = System.Drawing.SystemColors.Window
Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.Combo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Combo1.Location = New System.Drawing.Point(368, 157)
Me.Combo1.Margin = New System.Windows.Forms.Padding(4)
Me.Combo1.Name = "Combo1"
Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Combo1.Size = New System.Drawing.Size(92, 24)
Me.Combo1.TabIndex = 5
'
'PTYPE
'
Me.PTYPE.BackColor = System.Drawing.SystemColors.Window
Me.PTYPE.Cursor = System.Windows.Forms.Cursors.Default
Me.PTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.PTYPE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.PTYPE.ForeColor = System.Drawing.SystemColors.WindowText
Me.PTYPE.Location = New System.Drawing.Point(289, 118)
Me.PTYPE.Margin = New System.Windows.Forms.Padding(4)
Me.PTYPE.Name = "PTYPE"
Me.PTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PTYPE.Size = New System.Drawing.Size(242, 24)
Me.PTYPE.TabIndex = 3
'
's2
'
Me.s2.AcceptsReturn = True
Me.s2.BackColor = System.Drawing.SystemColors.Window
Me.s2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.s2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.s2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.s2.ForeColor = System.Drawing.SystemColors.WindowText
Me.s2.Location = New System.Drawing.Point(128, 306)
Me.s2.Margin = New System.Windows.Forms.Padding(4)
Me.s2.MaxLength = 10
Me.s2.Name = "s2"
Me.s2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.s2.Size = New System.Drawing.Size(146, 22)
Me.s2.TabIndex = 10
Me.s2.Text = "WWWWWWWWWW"
'
's1
'
Me.s1.AcceptsReturn = True
Me.s1.BackColor = System.Drawing.SystemColors.Window
Me.s1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.s1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.s1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.s1.ForeColor = System.Drawing.SystemColors.WindowText
Me.s1.Location = New System.Drawing.Point(129, 251)
Me.s1.Margin = New System.Windows.Forms.Padding(4)
Me.s1.MaxLength = 10
Me.s1.Name = "s1"
Me.s1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.s1.Size = New System.Drawing.Size(149, 22)
Me.s1.TabIndex = 6
Me.s1.Text = "WWWWWWWWWW"
'
'Cmd_NoSave_Quit
'
Me.Cmd_NoSave_Quit.BackColor = System.Drawing.Color.LightGray
Me.Cmd_NoSave_Quit.Cursor = System.Windows.Forms.Cursors.Default
Me.Cmd_NoSave_Quit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Cmd_NoSave_Quit.ForeColor = System.Drawing.SystemColors.ControlText
Me.Cmd_NoSave_Quit.Location = New System.Drawing.Point(222, 399)
Me.Cmd_NoSave_Quit.Margin = New System.Windows.Forms.Padding(4)
Me.Cmd_NoSave_Quit.Name = "Cmd_NoSave_Quit"
Me.Cmd_NoSave_Quit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cmd_NoSave_Quit.Size = New System.Drawing.Size(114, 36)
Me.Cmd_NoSave_Quit.TabIndex = 15
Me.Cmd_NoSave_Quit.Text = "&Quit/No Save"
Me.Cmd_NoSave_Quit.UseVisualStyleBackColor = False
Me.Cmd_NoSave_Quit.Visible = False
'
'Cmd_Save_Quit
'
Me.Cmd_Save_Quit.BackColor = System.Drawing.Color.LightGray
Me.Cmd_Save_Quit.Cursor = System.Windows.Forms.Cursors.Default
Me.Cmd_Save_Quit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Cmd_Save_Quit.ForeColor = System.Drawing.SystemColors.ControlText
Me.Cmd_Save_Quit.Location = New System.Drawing.Point(52, 397)
Me.Cmd_Save_Quit.Margin = New System.Windows.Forms.Padding(4)
Me.Cmd_Save_Quit.Name = "Cmd_Save_Quit"
Me.Cmd_Save_Quit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cmd_Save_Quit.Size = New System.Drawing.Size(114, 36)
Me.Cmd_Save_Quit.TabIndex = 14
Me.Cmd_Save_Quit.Text = "&Quit/Save"
Me.Cmd_Save_Quit.UseVisualStyleBackColor = False
Me.Cmd_Save_Quit.Visible = False
'
'CMDialog1Save
'
Me.CMDialog1Save.RestoreDirectory = True
'
'Label23
'
Me.Label23.BackColor = System.Drawing.SystemColors.Window
Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label23.Location = New System.Drawing.Point(365, 421)
Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label23.Name = "Label23"
Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label23.Size = New System.Drawing.Size(112, 28)
Me.Label23.TabIndex = 42
Me.Label23.Text = "First Record"
'
'Label24
'
Me.Label24.BackColor = System.Drawing.SystemColors.Window
Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label24.Location = New System.Drawing.Point(576, 419)
Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label24.Name = "Label24"
Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label24.Size = New System.Drawing.Size(114, 29)
Me.Label24.TabIndex = 41
Me.Label24.Text = "Last Record"
'
'Label17
'
Me.Label17.BackColor = System.Drawing.SystemColors.Window
Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label17.Location = New System.Drawing.Point(583, 225)
Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label17.Name = "Label17"
Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label17.Size = New System.Drawing.Size(135, 31)
Me.Label17.TabIndex = 34
Me.Label17.Text = "Bottom Elevation"
Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label13
'
Me.Label13.BackColor = System.Drawing.SystemColors.Window
Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label13.Location = New System.Drawing.Point(233, 160)
Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label13.Name = "Label13"
Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label13.Size = New System.Drawing.Size(120, 17)
Me.Label13.TabIndex = 31
Me.Label13.Text = "Valid Pipe Sizes"
'
'Label12
'
Me.Label12.BackColor = System.Drawing.SystemColors.Window
Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label12.Location = New System.Drawing.Point(498, 454)
Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label12.Name = "Label12"
Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label12.Size = New System.Drawing.Size(58, 28)
Me.Label12.TabIndex = 30
Me.Label12.Text = "1"
Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label6
'
Me.Label6.BackColor = System.Drawing.SystemColors.Window
Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label6.Location = New System.Drawing.Point(444, 28)
Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label6.Name = "Label6"
Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label6.Size = New System.Drawing.Size(114, 24)
Me.Label6.TabIndex = 29
Me.Label6.Text = "Remarks"
Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label9
'
Me.Label9.BackColor = System.Drawing.SystemColors.Window
Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label9.Location = New System.Drawing.Point(27, 306)
Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label9.Name = "Label9"
Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label9.Size = New System.Drawing.Size(94, 52)
Me.Label9.TabIndex = 26
Me.Label9.Text = "Structure 2"
Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label8
'
Me.Label8.BackColor = System.Drawing.SystemColors.Window
Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label8.Location = New System.Drawing.Point(199, 123)
Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label8.Name = "Label8"
Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label8.Size = New System.Drawing.Size(78, 21)
Me.Label8.TabIndex = 25
Me.Label8.Text = "Pipe Type"
Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label7
'
Me.Label7.BackColor = System.Drawing.SystemColors.Window
Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label7.Location = New System.Drawing.Point(551, 121)
Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label7.Name = "Label7"
Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label7.Size = New System.Drawing.Size(78, 21)
Me.Label7.TabIndex = 24
Me.Label7.Text = "Pipe Size"
Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label11
'
Me.Label11.BackColor = System.Drawing.SystemColors.Window
Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label11.Location = New System.Drawing.Point(11, 124)
Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label11.Name = "Label11"
Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label11.Size = New System.Drawing.Size(95, 26)
Me.Label11.TabIndex = 23
Me.Label11.Text = "Length"
Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label3
'
Me.Label3.BackColor = System.Drawing.SystemColors.Window
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label3.Location = New System.Drawing.Point(415, 227)
Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(160, 31)
Me.Label3.TabIndex = 22
Me.Label3.Text = "Flow Line Elevation"
Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Window
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label2.Location = New System.Drawing.Point(288, 225)
Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(103, 31)
Me.Label2.TabIndex = 21
Me.Label2.Text = "Top Elevation"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Window
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label1.Location = New System.Drawing.Point(28, 248)
Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(94, 47)
Me.Label1.TabIndex = 20
Me.Label1.Text = "Structure 1"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label16
'
Me.Label16.BackColor = System.Drawing.SystemColors.Window
Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label16.Location = New System.Drawing.Point(365, 377)
Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label16.Name = "Label16"
Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label16.Size = New System.Drawing.Size(114, 28)
Me.Label16.TabIndex = 16
Me.Label16.Text = "Previous Record"
'
'Label15
'
Me.Label15.BackColor = System.Drawing.SystemColors.Window
Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label15.Location = New System.Drawing.Point(576, 376)
Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label15.Name = "Label15"
Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label15.Size = New System.Drawing.Size(114, 29)
Me.Label15.TabIndex = 17
Me.Label15.Text = "Next Record"
'
'Label5
'
Me.Label5.BackColor = System.Drawing.SystemColors.Window
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label5.Location = New System.Drawing.Point(49, 29)
Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(114, 24)
Me.Label5.TabIndex = 18
Me.Label5.Text = "Project #"
Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'Label4
'
Me.Label4.BackColor = System.Drawing.SystemColors.Window
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
Me.Label4.Location = New System.Drawing.Point(78, 50)
Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label4.Size = New System.Drawing.Size(16, 29)
Me.Label4.TabIndex = 19
Me.Label4.Text = "-"
Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'PLength
'
Me.PLength.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.PLength.AllowClipboardKeys = True
Me.PLength.AllowNull = True
Me.PLength.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.PLength.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.PLength.DecimalPlaces = 2
Me.PLength.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.PLength.FixedPoint = True
Me.PLength.Location = New System.Drawing.Point(101, 126)
Me.PLength.Margin = New System.Windows.Forms.Padding(4)
Me.PLength.MaxValue = 9999.99
Me.PLength.Name = "PLength"
Me.PLength.Size = New System.Drawing.Size(71, 18)
Me.PLength.TabIndex = 2
Me.PLength.Text = "0.00"
'
'Psize
'
Me.Psize.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Psize.AllowClipboardKeys = True
Me.Psize.AllowNull = True
Me.Psize.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Psize.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Psize.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Psize.Location = New System.Drawing.Point(636, 118)
Me.Psize.MaxValue = 9999
Me.Psize.MinValue = 0
Me.Psize.Name = "Psize"
Me.Psize.Size = New System.Drawing.Size(61, 22)
Me.Psize.TabIndex = 4
Me.Psize.Text = "0"
'
'Tos1
'
Me.Tos1.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Tos1.AllowClipboardKeys = True
Me.Tos1.AllowNull = True
Me.Tos1.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.Tos1.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Tos1.DecimalPlaces = 2
Me.Tos1.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Tos1.FixedPoint = True
Me.Tos1.Location = New System.Drawing.Point(298, 253)
Me.Tos1.Margin = New System.Windows.Forms.Padding(4)
Me.Tos1.MaxValue = 999.99
Me.Tos1.MinValue = -99.99
Me.Tos1.Name = "Tos1"
Me.Tos1.Size = New System.Drawing.Size(71, 18)
Me.Tos1.TabIndex = 7
Me.Tos1.Text = "0.00"
'
'Fos1
'
Me.Fos1.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Fos1.AllowClipboardKeys = True
Me.Fos1.AllowNull = True
Me.Fos1.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.Fos1.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Fos1.DecimalPlaces = 2
Me.Fos1.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Fos1.FixedPoint = True
Me.Fos1.Location = New System.Drawing.Point(444, 253)
Me.Fos1.Margin = New System.Windows.Forms.Padding(4)
Me.Fos1.MaxValue = 999.99
Me.Fos1.MinValue = -99.99
Me.Fos1.Name = "Fos1"
Me.Fos1.Size = New System.Drawing.Size(71, 18)
Me.Fos1.TabIndex = 8
Me.Fos1.Text = "0.00"
'
'Bos1
'
Me.Bos1.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Bos1.AllowClipboardKeys = True
Me.Bos1.AllowNull = True
Me.Bos1.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.Bos1.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Bos1.DecimalPlaces = 2
Me.Bos1.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Bos1.FixedPoint = True
Me.Bos1.Location = New System.Drawing.Point(613, 253)
Me.Bos1.Margin = New System.Windows.Forms.Padding(4)
Me.Bos1.MaxValue = 999.99
Me.Bos1.MinValue = -99.99
Me.Bos1.Name = "Bos1"
Me.Bos1.Size = New System.Drawing.Size(71, 18)
Me.Bos1.TabIndex = 9
Me.Bos1.Text = "0.00"
'
'Tos2
'
Me.Tos2.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Tos2.AllowClipboardKeys = True
Me.Tos2.AllowNull = True
Me.Tos2.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.Tos2.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Tos2.DecimalPlaces = 2
Me.Tos2.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Tos2.FixedPoint = True
Me.Tos2.Location = New System.Drawing.Point(298, 306)
Me.Tos2.Margin = New System.Windows.Forms.Padding(4)
Me.Tos2.MaxValue = 999.99
Me.Tos2.MinValue = -99.99
Me.Tos2.Name = "Tos2"
Me.Tos2.Size = New System.Drawing.Size(71, 18)
Me.Tos2.TabIndex = 11
Me.Tos2.Text = "0.00"
'
'Fos2
'
Me.Fos2.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Fos2.AllowClipboardKeys = True
Me.Fos2.AllowNull = True
Me.Fos2.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.Fos2.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Fos2.DecimalPlaces = 2
Me.Fos2.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Fos2.FixedPoint = True
Me.Fos2.Location = New System.Drawing.Point(444, 306)
Me.Fos2.Margin = New System.Windows.Forms.Padding(4)
Me.Fos2.MaxValue = 999.99
Me.Fos2.MinValue = -99.99
Me.Fos2.Name = "Fos2"
Me.Fos2.Size = New System.Drawing.Size(71, 18)
Me.Fos2.TabIndex = 12
Me.Fos2.Text = "0.00"
'
'Bos2
'
Me.Bos2.AlignHorz = CType(2, FarPoint.Win.Input.HorizontalAlignment)
Me.Bos2.AllowClipboardKeys = True
Me.Bos2.AllowNull = True
Me.Bos2.Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
Me.Bos2.ButtonMarginColor = System.Drawing.SystemColors.Control
Me.Bos2.DecimalPlaces = 2
Me.Bos2.EditModeCursorPosition = CType(4, FarPoint.Win.Input.EditModeCursorPosition)
Me.Bos2.FixedPoint = True
Me.Bos2.Location = New System.Drawing.Point(613, 306)
Me.Bos2.Margin = New System.Windows.Forms.Padding(4)
Me.Bos2.MaxValue = 999.99
Me.Bos2.MinValue = -99.99
Me.Bos2.Name = "Bos2"
Me.Bos2.Size = New System.Drawing.Size(71, 18)
Me.Bos2.TabIndex = 13
Me.Bos2.Text = "0.00"
'
'LongTip
'
Me.LongTip.BackColor = System.Drawing.Color.Silver
Me.LongTip.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LongTip.Location = New System.Drawing.Point(3, 486)
Me.LongTip.Name = "LongTip"
Me.LongTip.Size = New System.Drawing.Size(731, 54)
Me.LongTip.TabIndex = 48
Me.LongTip.Text = "Label10"
Me.LongTip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
'
'form1
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Window
Me.ClientSize = New System.Drawing.Size(744, 546)
Me.ControlBox = False
Me.Controls.Add(Me.LongTip)
Me.Controls.Add(Me.Bos2)
Me.Controls.Add(Me.Fos2)
Me.Controls.Add(Me.Tos2)
Me.Controls.Add(Me.Bos1)
Me.Controls.Add(Me.Fos1)
Me.Controls.Add(Me.Tos1)
Me.Controls.Add(Me.Psize)
Me.Controls.Add(Me.PLength)
Me.Controls.Add(Me.SpinUp2)
Me.Controls.Add(Me.SpinDown2)
Me.Controls.Add(Me.SpinUp1)
Me.Controls.Add(Me.SpinDown1)
Me.Controls.Add(Me.Cmd_Previous_Header)
Me.Controls.Add(Me.Combo1)
Me.Controls.Add(Me.PTYPE)
Me.Controls.Add(Me.s2)
Me.Controls.Add(Me.s1)
Me.Controls.Add(Me.remarks)
Me.Controls.Add(Me.Cmd_NoSave_Quit)
Me.Controls.Add(Me.Cmd_Save_Quit)
Me.Controls.Add(Me.Project1)
Me.Controls.Add(Me.Label23)
Me.Controls.Add(Me.Label24)
Me.Controls.Add(Me.Label17)
Me.Controls.Add(Me.Label13)
Me.Controls.Add(Me.Label12)
Me.Controls.Add(Me.Label6)
Me.Controls.Add(Me.Label9)
Me.Controls.Add(Me.Label8)
Me.Controls.Add(Me.Label7)
Me.Controls.Add(Me.Label11)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Label16)
Me.Controls.Add(Me.Label15)
Me.Controls.Add(Me.Label5)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.MainMenu1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.ForeColor = System.Drawing.SystemColors.WindowText
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(11, 30)
Me.Margin = New System.Windows.Forms.Padding(4)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "form1"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Density Log Book Plots - Drainage Structures - non SI"
Me.MainMenu1.ResumeLayout(False)
Me.MainMenu1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents PLength As FarPoint.Win.Input.FpDouble
	Friend WithEvents Psize As FarPoint.Win.Input.FpInteger
	Friend WithEvents Tos1 As FarPoint.Win.Input.FpDouble
	Friend WithEvents Fos1 As FarPoint.Win.Input.FpDouble
	Friend WithEvents Bos1 As FarPoint.Win.Input.FpDouble
	Friend WithEvents Tos2 As FarPoint.Win.Input.FpDouble
	Friend WithEvents Fos2 As FarPoint.Win.Input.FpDouble
	Friend WithEvents Bos2 As FarPoint.Win.Input.FpDouble
	Friend WithEvents LongTip As System.Windows.Forms.Label
	Friend WithEvents Mnu_Return As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
