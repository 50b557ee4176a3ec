Partial Class Form2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated members"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SurfaceBorder As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Proposed3Border, Proposed4Border, Proposed5Border, Proposed6Border, Ground1Border, Ground2Border, Ground3Border, Ground4Border, Ground5Border, Ground6Border As FarPoint.Win.Input.LineBorder
        Dim BaseBorder As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Station1Border, Station2Border, Station3Border, Station4Border, Station5Border, Station6Border, Plus1Border, Plus2Border, Plus3Border, Plus4Border As FarPoint.Win.Input.LineBorder
        Dim SubgradeBorder As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Plus5Border, Plus6Border, UnderCutBorder As FarPoint.Win.Input.LineBorder
        Dim Pad1Border As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Pad2Border As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Pad3Border As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Pad4Border As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Proposed1Border As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim Proposed2Border As FarPoint.Win.Input.LineBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Proposed3Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Proposed4Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Proposed5Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Proposed6Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Ground1Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Ground2Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Ground3Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Ground4Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Ground5Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Ground6Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Station1Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Station2Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Station3Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Station4Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Station5Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Station6Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Plus1Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Plus2Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Plus3Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Plus4Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Plus5Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Plus6Border = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        UnderCutBorder = New FarPoint.Win.Input.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.Mnu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.Del_Embank_Header = New System.Windows.Forms.ToolStripMenuItem()
        Me.Del_Embank_Rec = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Drainage = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Build_Ipf_Files = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpinPrevHeader = New System.Windows.Forms.Button()
        Me.SpinNextHeader = New System.Windows.Forms.Button()
        Me.SpinFirstRec = New System.Windows.Forms.Button()
        Me.SpinLastRec = New System.Windows.Forms.Button()
        Me.SpinPrevRec = New System.Windows.Forms.Button()
        Me.SpinNextRec = New System.Windows.Forms.Button()
        Me.Cmd_Copy_Prev = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Pad4Label = New System.Windows.Forms.TextBox()
        Me.Pad3Label = New System.Windows.Forms.TextBox()
        Me.Pad2Label = New System.Windows.Forms.TextBox()
        Me.Pad1Label = New System.Windows.Forms.TextBox()
        Me.Location1 = New System.Windows.Forms.TextBox()
        Me.Project1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11_4 = New System.Windows.Forms.Label()
        Me.Label10_4 = New System.Windows.Forms.Label()
        Me.Label9_4 = New System.Windows.Forms.Label()
        Me.Label11_3 = New System.Windows.Forms.Label()
        Me.Label10_3 = New System.Windows.Forms.Label()
        Me.Label9_3 = New System.Windows.Forms.Label()
        Me.Label11_2 = New System.Windows.Forms.Label()
        Me.Label10_2 = New System.Windows.Forms.Label()
        Me.Label9_2 = New System.Windows.Forms.Label()
        Me.Label11_1 = New System.Windows.Forms.Label()
        Me.Label10_1 = New System.Windows.Forms.Label()
        Me.Label9_1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1_1 = New System.Windows.Forms.Label()
        Me.Sta1Label = New System.Windows.Forms.Label()
        Me.Label1_2 = New System.Windows.Forms.Label()
        Me.Sta2Label = New System.Windows.Forms.Label()
        Me.Label1_6 = New System.Windows.Forms.Label()
        Me.Sta6Label = New System.Windows.Forms.Label()
        Me.Label1_5 = New System.Windows.Forms.Label()
        Me.Sta5Label = New System.Windows.Forms.Label()
        Me.Label1_4 = New System.Windows.Forms.Label()
        Me.Sta4Label = New System.Windows.Forms.Label()
        Me.Label1_3 = New System.Windows.Forms.Label()
        Me.Sta3Label = New System.Windows.Forms.Label()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.Surface_Thickness = New FarPoint.Win.Input.FpDouble()
        Me.BaseThickness = New FarPoint.Win.Input.FpDouble()
        Me.SubgradeThickness = New FarPoint.Win.Input.FpDouble()
        Me.Pad1Thickness = New FarPoint.Win.Input.FpDouble()
        Me.Pad2Thickness = New FarPoint.Win.Input.FpDouble()
        Me.Pad3Thickness = New FarPoint.Win.Input.FpDouble()
        Me.Pad4Thickness = New FarPoint.Win.Input.FpDouble()
        Me.Proposed1 = New FarPoint.Win.Input.FpDouble()
        Me.Proposed2 = New FarPoint.Win.Input.FpDouble()
        Me.Proposed3 = New FarPoint.Win.Input.FpDouble()
        Me.Proposed4 = New FarPoint.Win.Input.FpDouble()
        Me.Proposed5 = New FarPoint.Win.Input.FpDouble()
        Me.Proposed6 = New FarPoint.Win.Input.FpDouble()
        Me.Ground1 = New FarPoint.Win.Input.FpDouble()
        Me.Ground2 = New FarPoint.Win.Input.FpDouble()
        Me.Ground3 = New FarPoint.Win.Input.FpDouble()
        Me.Ground4 = New FarPoint.Win.Input.FpDouble()
        Me.Ground5 = New FarPoint.Win.Input.FpDouble()
        Me.Ground6 = New FarPoint.Win.Input.FpDouble()
        Me.Station1 = New FarPoint.Win.Input.FpInteger()
        Me.Station2 = New FarPoint.Win.Input.FpInteger()
        Me.Station3 = New FarPoint.Win.Input.FpInteger()
        Me.Station4 = New FarPoint.Win.Input.FpInteger()
        Me.Station5 = New FarPoint.Win.Input.FpInteger()
        Me.Station6 = New FarPoint.Win.Input.FpInteger()
        Me.Plus1 = New FarPoint.Win.Input.FpInteger()
        Me.Plus2 = New FarPoint.Win.Input.FpInteger()
        Me.Plus3 = New FarPoint.Win.Input.FpInteger()
        Me.Plus4 = New FarPoint.Win.Input.FpInteger()
        Me.Plus5 = New FarPoint.Win.Input.FpInteger()
        Me.Plus6 = New FarPoint.Win.Input.FpInteger()
        Me.LongTip = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UnderCut = New FarPoint.Win.Input.FpDouble()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_File, Me.Mnu_Drainage, Me.Mnu_Build_Ipf_Files, Me.Mnu_Help, Me.Mnu_Return})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(738, 24)
        Me.MainMenu1.TabIndex = 98
        '
        'Mnu_File
        '
        Me.Mnu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Del_Embank_Header, Me.Del_Embank_Rec})
        Me.Mnu_File.Name = "Mnu_File"
        Me.Mnu_File.Size = New System.Drawing.Size(145, 20)
        Me.Mnu_File.Text = "Delete Headers/Records"
        '
        'Del_Embank_Header
        '
        Me.Del_Embank_Header.Name = "Del_Embank_Header"
        Me.Del_Embank_Header.Size = New System.Drawing.Size(191, 22)
        Me.Del_Embank_Header.Text = "Delete Current &Header"
        '
        'Del_Embank_Rec
        '
        Me.Del_Embank_Rec.Name = "Del_Embank_Rec"
        Me.Del_Embank_Rec.Size = New System.Drawing.Size(191, 22)
        Me.Del_Embank_Rec.Text = "DeleteCurrent &Record"
        '
        'Mnu_Drainage
        '
        Me.Mnu_Drainage.Name = "Mnu_Drainage"
        Me.Mnu_Drainage.Size = New System.Drawing.Size(66, 20)
        Me.Mnu_Drainage.Text = "&Drainage"
        Me.Mnu_Drainage.Visible = False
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
        'SpinPrevHeader
        '
        Me.SpinPrevHeader.BackColor = System.Drawing.Color.LightGray
        Me.SpinPrevHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinPrevHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinPrevHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpinPrevHeader.Location = New System.Drawing.Point(177, 116)
        Me.SpinPrevHeader.Name = "SpinPrevHeader"
        Me.SpinPrevHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpinPrevHeader.Size = New System.Drawing.Size(21, 24)
        Me.SpinPrevHeader.TabIndex = 43
        Me.SpinPrevHeader.Text = "<"
        Me.SpinPrevHeader.UseVisualStyleBackColor = False
        '
        'SpinNextHeader
        '
        Me.SpinNextHeader.BackColor = System.Drawing.Color.LightGray
        Me.SpinNextHeader.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinNextHeader.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinNextHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpinNextHeader.Location = New System.Drawing.Point(205, 116)
        Me.SpinNextHeader.Name = "SpinNextHeader"
        Me.SpinNextHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpinNextHeader.Size = New System.Drawing.Size(21, 24)
        Me.SpinNextHeader.TabIndex = 44
        Me.SpinNextHeader.Text = ">"
        Me.SpinNextHeader.UseVisualStyleBackColor = False
        '
        'SpinFirstRec
        '
        Me.SpinFirstRec.BackColor = System.Drawing.Color.LightGray
        Me.SpinFirstRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinFirstRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinFirstRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpinFirstRec.Location = New System.Drawing.Point(545, 415)
        Me.SpinFirstRec.Name = "SpinFirstRec"
        Me.SpinFirstRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpinFirstRec.Size = New System.Drawing.Size(20, 23)
        Me.SpinFirstRec.TabIndex = 41
        Me.SpinFirstRec.Text = "<"
        Me.SpinFirstRec.UseVisualStyleBackColor = False
        '
        'SpinLastRec
        '
        Me.SpinLastRec.BackColor = System.Drawing.Color.LightGray
        Me.SpinLastRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinLastRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinLastRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpinLastRec.Location = New System.Drawing.Point(575, 414)
        Me.SpinLastRec.Name = "SpinLastRec"
        Me.SpinLastRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpinLastRec.Size = New System.Drawing.Size(21, 24)
        Me.SpinLastRec.TabIndex = 42
        Me.SpinLastRec.Text = ">"
        Me.SpinLastRec.UseVisualStyleBackColor = False
        '
        'SpinPrevRec
        '
        Me.SpinPrevRec.BackColor = System.Drawing.Color.LightGray
        Me.SpinPrevRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinPrevRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinPrevRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpinPrevRec.Location = New System.Drawing.Point(545, 391)
        Me.SpinPrevRec.Name = "SpinPrevRec"
        Me.SpinPrevRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpinPrevRec.Size = New System.Drawing.Size(21, 23)
        Me.SpinPrevRec.TabIndex = 39
        Me.SpinPrevRec.Text = "<"
        Me.SpinPrevRec.UseVisualStyleBackColor = False
        '
        'SpinNextRec
        '
        Me.SpinNextRec.BackColor = System.Drawing.Color.LightGray
        Me.SpinNextRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.SpinNextRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpinNextRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpinNextRec.Location = New System.Drawing.Point(575, 391)
        Me.SpinNextRec.Name = "SpinNextRec"
        Me.SpinNextRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SpinNextRec.Size = New System.Drawing.Size(20, 22)
        Me.SpinNextRec.TabIndex = 40
        Me.SpinNextRec.Text = ">"
        Me.SpinNextRec.UseVisualStyleBackColor = False
        '
        'Cmd_Copy_Prev
        '
        Me.Cmd_Copy_Prev.BackColor = System.Drawing.Color.LightGray
        Me.Cmd_Copy_Prev.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cmd_Copy_Prev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_Copy_Prev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Copy_Prev.Location = New System.Drawing.Point(181, 83)
        Me.Cmd_Copy_Prev.Name = "Cmd_Copy_Prev"
        Me.Cmd_Copy_Prev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cmd_Copy_Prev.Size = New System.Drawing.Size(127, 26)
        Me.Cmd_Copy_Prev.TabIndex = 1
        Me.Cmd_Copy_Prev.Text = "Copy Previous"
        Me.Cmd_Copy_Prev.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.SystemColors.Control
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(220, 401)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(113, 31)
        Me.Command2.TabIndex = 46
        Me.Command2.Text = "&Quit/No Save"
        Me.Command2.UseVisualStyleBackColor = False
        Me.Command2.Visible = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(75, 401)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(113, 31)
        Me.Command1.TabIndex = 45
        Me.Command1.Text = "E&xit/Save"
        Me.Command1.UseVisualStyleBackColor = False
        Me.Command1.Visible = False
        '
        'Pad4Label
        '
        Me.Pad4Label.AcceptsReturn = True
        Me.Pad4Label.BackColor = System.Drawing.SystemColors.Window
        Me.Pad4Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pad4Label.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pad4Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad4Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pad4Label.Location = New System.Drawing.Point(551, 187)
        Me.Pad4Label.MaxLength = 4
        Me.Pad4Label.Name = "Pad4Label"
        Me.Pad4Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pad4Label.Size = New System.Drawing.Size(75, 22)
        Me.Pad4Label.TabIndex = 12
        '
        'Pad3Label
        '
        Me.Pad3Label.AcceptsReturn = True
        Me.Pad3Label.BackColor = System.Drawing.SystemColors.Window
        Me.Pad3Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pad3Label.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pad3Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad3Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pad3Label.Location = New System.Drawing.Point(374, 187)
        Me.Pad3Label.MaxLength = 4
        Me.Pad3Label.Name = "Pad3Label"
        Me.Pad3Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pad3Label.Size = New System.Drawing.Size(75, 22)
        Me.Pad3Label.TabIndex = 10
        '
        'Pad2Label
        '
        Me.Pad2Label.AcceptsReturn = True
        Me.Pad2Label.BackColor = System.Drawing.SystemColors.Window
        Me.Pad2Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pad2Label.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pad2Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad2Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pad2Label.Location = New System.Drawing.Point(196, 187)
        Me.Pad2Label.MaxLength = 4
        Me.Pad2Label.Name = "Pad2Label"
        Me.Pad2Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pad2Label.Size = New System.Drawing.Size(75, 22)
        Me.Pad2Label.TabIndex = 8
        '
        'Pad1Label
        '
        Me.Pad1Label.AcceptsReturn = True
        Me.Pad1Label.BackColor = System.Drawing.SystemColors.Window
        Me.Pad1Label.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pad1Label.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pad1Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad1Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pad1Label.Location = New System.Drawing.Point(19, 187)
        Me.Pad1Label.MaxLength = 4
        Me.Pad1Label.Name = "Pad1Label"
        Me.Pad1Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pad1Label.Size = New System.Drawing.Size(75, 22)
        Me.Pad1Label.TabIndex = 6
        '
        'Location1
        '
        Me.Location1.AcceptsReturn = True
        Me.Location1.BackColor = System.Drawing.SystemColors.Window
        Me.Location1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Location1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Location1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Location1.Location = New System.Drawing.Point(364, 129)
        Me.Location1.MaxLength = 25
        Me.Location1.Name = "Location1"
        Me.Location1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Location1.Size = New System.Drawing.Size(330, 22)
        Me.Location1.TabIndex = 5
        '
        'Project1
        '
        Me.Project1.AcceptsReturn = True
        Me.Project1.BackColor = System.Drawing.SystemColors.Window
        Me.Project1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Project1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Project1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Project1.Location = New System.Drawing.Point(45, 87)
        Me.Project1.MaxLength = 11
        Me.Project1.Name = "Project1"
        Me.Project1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Project1.Size = New System.Drawing.Size(123, 22)
        Me.Project1.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Window
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(603, 414)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(113, 24)
        Me.Label24.TabIndex = 91
        Me.Label24.Text = "Last Record"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Window
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(396, 415)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(141, 24)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "First Record"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(551, 442)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(48, 21)
        Me.Label21.TabIndex = 82
        Me.Label21.Text = "1"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(177, 141)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(48, 21)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(233, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(113, 24)
        Me.Label19.TabIndex = 80
        Me.Label19.Text = "Next Header"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(28, 117)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(141, 24)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "Previous Header"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Window
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(328, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(94, 34)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "Surface Thickness"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Window
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(397, 391)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(141, 24)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Previous Record"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(603, 391)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(113, 24)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "Next Record"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(5, 335)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(76, 21)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Proposed"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(5, 365)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(76, 21)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "Existing"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(256, 224)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(146, 21)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "UnderCut Depth"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11_4
        '
        Me.Label11_4.BackColor = System.Drawing.SystemColors.Window
        Me.Label11_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11_4.Location = New System.Drawing.Point(625, 172)
        Me.Label11_4.Name = "Label11_4"
        Me.Label11_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_4.Size = New System.Drawing.Size(76, 21)
        Me.Label11_4.TabIndex = 70
        Me.Label11_4.Text = "Thickness"
        Me.Label11_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10_4
        '
        Me.Label10_4.BackColor = System.Drawing.SystemColors.Window
        Me.Label10_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_4.Location = New System.Drawing.Point(551, 172)
        Me.Label10_4.Name = "Label10_4"
        Me.Label10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_4.Size = New System.Drawing.Size(76, 21)
        Me.Label10_4.TabIndex = 69
        Me.Label10_4.Text = "Label"
        Me.Label10_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9_4
        '
        Me.Label9_4.BackColor = System.Drawing.SystemColors.Window
        Me.Label9_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9_4.Location = New System.Drawing.Point(551, 157)
        Me.Label9_4.Name = "Label9_4"
        Me.Label9_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9_4.Size = New System.Drawing.Size(150, 21)
        Me.Label9_4.TabIndex = 68
        Me.Label9_4.Text = "Pad 4"
        Me.Label9_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11_3
        '
        Me.Label11_3.BackColor = System.Drawing.SystemColors.Window
        Me.Label11_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11_3.Location = New System.Drawing.Point(448, 172)
        Me.Label11_3.Name = "Label11_3"
        Me.Label11_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_3.Size = New System.Drawing.Size(76, 21)
        Me.Label11_3.TabIndex = 67
        Me.Label11_3.Text = "Thickness"
        Me.Label11_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10_3
        '
        Me.Label10_3.BackColor = System.Drawing.SystemColors.Window
        Me.Label10_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_3.Location = New System.Drawing.Point(373, 172)
        Me.Label10_3.Name = "Label10_3"
        Me.Label10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_3.Size = New System.Drawing.Size(76, 21)
        Me.Label10_3.TabIndex = 66
        Me.Label10_3.Text = "Label"
        Me.Label10_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9_3
        '
        Me.Label9_3.BackColor = System.Drawing.SystemColors.Window
        Me.Label9_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9_3.Location = New System.Drawing.Point(373, 157)
        Me.Label9_3.Name = "Label9_3"
        Me.Label9_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9_3.Size = New System.Drawing.Size(150, 21)
        Me.Label9_3.TabIndex = 65
        Me.Label9_3.Text = "Pad 3"
        Me.Label9_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11_2
        '
        Me.Label11_2.BackColor = System.Drawing.SystemColors.Window
        Me.Label11_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11_2.Location = New System.Drawing.Point(271, 172)
        Me.Label11_2.Name = "Label11_2"
        Me.Label11_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_2.Size = New System.Drawing.Size(76, 21)
        Me.Label11_2.TabIndex = 64
        Me.Label11_2.Text = "Thickness"
        Me.Label11_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10_2
        '
        Me.Label10_2.BackColor = System.Drawing.SystemColors.Window
        Me.Label10_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_2.Location = New System.Drawing.Point(196, 172)
        Me.Label10_2.Name = "Label10_2"
        Me.Label10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_2.Size = New System.Drawing.Size(76, 21)
        Me.Label10_2.TabIndex = 63
        Me.Label10_2.Text = "Label"
        Me.Label10_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9_2
        '
        Me.Label9_2.BackColor = System.Drawing.SystemColors.Window
        Me.Label9_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9_2.Location = New System.Drawing.Point(196, 157)
        Me.Label9_2.Name = "Label9_2"
        Me.Label9_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9_2.Size = New System.Drawing.Size(150, 21)
        Me.Label9_2.TabIndex = 62
        Me.Label9_2.Text = "Pad 2"
        Me.Label9_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11_1
        '
        Me.Label11_1.BackColor = System.Drawing.SystemColors.Window
        Me.Label11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11_1.Location = New System.Drawing.Point(93, 172)
        Me.Label11_1.Name = "Label11_1"
        Me.Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_1.Size = New System.Drawing.Size(76, 21)
        Me.Label11_1.TabIndex = 61
        Me.Label11_1.Text = "Thickness"
        Me.Label11_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10_1
        '
        Me.Label10_1.BackColor = System.Drawing.SystemColors.Window
        Me.Label10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10_1.Location = New System.Drawing.Point(19, 172)
        Me.Label10_1.Name = "Label10_1"
        Me.Label10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10_1.Size = New System.Drawing.Size(76, 21)
        Me.Label10_1.TabIndex = 60
        Me.Label10_1.Text = "Label"
        Me.Label10_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9_1
        '
        Me.Label9_1.BackColor = System.Drawing.SystemColors.Window
        Me.Label9_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9_1.Location = New System.Drawing.Point(19, 157)
        Me.Label9_1.Name = "Label9_1"
        Me.Label9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9_1.Size = New System.Drawing.Size(150, 21)
        Me.Label9_1.TabIndex = 59
        Me.Label9_1.Text = "Pad 1"
        Me.Label9_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(364, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(281, 21)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Location"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(519, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(94, 34)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Subgrade Thickness"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(423, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(94, 35)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Base Thickness"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(49, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 21)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Project #"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(105, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(15, 25)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(499, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(15, 1)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Label3"
        '
        'Label1_1
        '
        Me.Label1_1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_1.Location = New System.Drawing.Point(125, 299)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_1.Size = New System.Drawing.Size(23, 23)
        Me.Label1_1.TabIndex = 47
        Me.Label1_1.Text = "+"
        Me.Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sta1Label
        '
        Me.Sta1Label.BackColor = System.Drawing.SystemColors.Window
        Me.Sta1Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sta1Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sta1Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sta1Label.Location = New System.Drawing.Point(76, 279)
        Me.Sta1Label.Name = "Sta1Label"
        Me.Sta1Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sta1Label.Size = New System.Drawing.Size(98, 17)
        Me.Sta1Label.TabIndex = 41
        Me.Sta1Label.Text = "Station 1"
        Me.Sta1Label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1_2
        '
        Me.Label1_2.BackColor = System.Drawing.SystemColors.Window
        Me.Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_2.Location = New System.Drawing.Point(236, 297)
        Me.Label1_2.Name = "Label1_2"
        Me.Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_2.Size = New System.Drawing.Size(23, 23)
        Me.Label1_2.TabIndex = 48
        Me.Label1_2.Text = "+"
        Me.Label1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sta2Label
        '
        Me.Sta2Label.BackColor = System.Drawing.SystemColors.Window
        Me.Sta2Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sta2Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sta2Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sta2Label.Location = New System.Drawing.Point(186, 280)
        Me.Sta2Label.Name = "Sta2Label"
        Me.Sta2Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sta2Label.Size = New System.Drawing.Size(98, 17)
        Me.Sta2Label.TabIndex = 42
        Me.Sta2Label.Text = "Station 2"
        Me.Sta2Label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1_6
        '
        Me.Label1_6.BackColor = System.Drawing.SystemColors.Window
        Me.Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_6.Location = New System.Drawing.Point(672, 295)
        Me.Label1_6.Name = "Label1_6"
        Me.Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_6.Size = New System.Drawing.Size(23, 23)
        Me.Label1_6.TabIndex = 52
        Me.Label1_6.Text = "+"
        Me.Label1_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sta6Label
        '
        Me.Sta6Label.BackColor = System.Drawing.SystemColors.Window
        Me.Sta6Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sta6Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sta6Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sta6Label.Location = New System.Drawing.Point(624, 279)
        Me.Sta6Label.Name = "Sta6Label"
        Me.Sta6Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sta6Label.Size = New System.Drawing.Size(98, 17)
        Me.Sta6Label.TabIndex = 46
        Me.Sta6Label.Text = "Station 6"
        Me.Sta6Label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1_5
        '
        Me.Label1_5.BackColor = System.Drawing.SystemColors.Window
        Me.Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_5.Location = New System.Drawing.Point(563, 298)
        Me.Label1_5.Name = "Label1_5"
        Me.Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_5.Size = New System.Drawing.Size(23, 23)
        Me.Label1_5.TabIndex = 51
        Me.Label1_5.Text = "+"
        Me.Label1_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sta5Label
        '
        Me.Sta5Label.BackColor = System.Drawing.SystemColors.Window
        Me.Sta5Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sta5Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sta5Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sta5Label.Location = New System.Drawing.Point(515, 280)
        Me.Sta5Label.Name = "Sta5Label"
        Me.Sta5Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sta5Label.Size = New System.Drawing.Size(98, 17)
        Me.Sta5Label.TabIndex = 45
        Me.Sta5Label.Text = "Station 5"
        Me.Sta5Label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1_4
        '
        Me.Label1_4.BackColor = System.Drawing.SystemColors.Window
        Me.Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_4.Location = New System.Drawing.Point(454, 298)
        Me.Label1_4.Name = "Label1_4"
        Me.Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_4.Size = New System.Drawing.Size(23, 23)
        Me.Label1_4.TabIndex = 50
        Me.Label1_4.Text = "+"
        Me.Label1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sta4Label
        '
        Me.Sta4Label.BackColor = System.Drawing.SystemColors.Window
        Me.Sta4Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sta4Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sta4Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sta4Label.Location = New System.Drawing.Point(405, 280)
        Me.Sta4Label.Name = "Sta4Label"
        Me.Sta4Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sta4Label.Size = New System.Drawing.Size(98, 17)
        Me.Sta4Label.TabIndex = 44
        Me.Sta4Label.Text = "Station 4"
        Me.Sta4Label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1_3
        '
        Me.Label1_3.BackColor = System.Drawing.SystemColors.Window
        Me.Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1_3.Location = New System.Drawing.Point(345, 297)
        Me.Label1_3.Name = "Label1_3"
        Me.Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1_3.Size = New System.Drawing.Size(23, 23)
        Me.Label1_3.TabIndex = 49
        Me.Label1_3.Text = "+"
        Me.Label1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Sta3Label
        '
        Me.Sta3Label.BackColor = System.Drawing.SystemColors.Window
        Me.Sta3Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Sta3Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sta3Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sta3Label.Location = New System.Drawing.Point(296, 279)
        Me.Sta3Label.Name = "Sta3Label"
        Me.Sta3Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sta3Label.Size = New System.Drawing.Size(98, 17)
        Me.Sta3Label.TabIndex = 43
        Me.Sta3Label.Text = "Station 3"
        Me.Sta3Label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2_1
        '
        Me.Label2_1.BackColor = System.Drawing.SystemColors.Window
        Me.Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2_1.Location = New System.Drawing.Point(190, 279)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2_1.Size = New System.Drawing.Size(98, 17)
        Me.Label2_1.TabIndex = 38
        Me.Label2_1.Text = "Station 1"
        Me.Label2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Surface_Thickness
        '
        Me.Surface_Thickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Surface_Thickness.AllowClipboardKeys = True
        Me.Surface_Thickness.AllowNull = True
        Me.Surface_Thickness.Border = SurfaceBorder
        Me.Surface_Thickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Surface_Thickness.DecimalPlaces = 3
        Me.Surface_Thickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Surface_Thickness.FixedPoint = True
        Me.Surface_Thickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surface_Thickness.Location = New System.Drawing.Point(347, 85)
        Me.Surface_Thickness.MaxValue = 99.999R
        Me.Surface_Thickness.MinValue = 0.0R
        Me.Surface_Thickness.Name = "Surface_Thickness"
        Me.Surface_Thickness.NullColor = System.Drawing.SystemColors.Window
        Me.Surface_Thickness.Size = New System.Drawing.Size(64, 20)
        Me.Surface_Thickness.TabIndex = 2
        Me.Surface_Thickness.Text = "0.000"
        '
        'BaseThickness
        '
        Me.BaseThickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.BaseThickness.AllowClipboardKeys = True
        Me.BaseThickness.AllowNull = True
        Me.BaseThickness.Border = BaseBorder
        Me.BaseThickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.BaseThickness.DecimalPlaces = 3
        Me.BaseThickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.BaseThickness.FixedPoint = True
        Me.BaseThickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BaseThickness.Location = New System.Drawing.Point(441, 84)
        Me.BaseThickness.MaxValue = 99.999R
        Me.BaseThickness.MinValue = 0.0R
        Me.BaseThickness.Name = "BaseThickness"
        Me.BaseThickness.Size = New System.Drawing.Size(64, 20)
        Me.BaseThickness.TabIndex = 3
        Me.BaseThickness.Text = "0.000"
        '
        'SubgradeThickness
        '
        Me.SubgradeThickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.SubgradeThickness.AllowClipboardKeys = True
        Me.SubgradeThickness.AllowNull = True
        Me.SubgradeThickness.Border = SubgradeBorder
        Me.SubgradeThickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.SubgradeThickness.DecimalPlaces = 3
        Me.SubgradeThickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.SubgradeThickness.FixedPoint = True
        Me.SubgradeThickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubgradeThickness.Location = New System.Drawing.Point(545, 83)
        Me.SubgradeThickness.MaxValue = 99.999R
        Me.SubgradeThickness.MinValue = 0.0R
        Me.SubgradeThickness.Name = "SubgradeThickness"
        Me.SubgradeThickness.Size = New System.Drawing.Size(64, 20)
        Me.SubgradeThickness.TabIndex = 4
        Me.SubgradeThickness.Text = "0.000"
        '
        'Pad1Thickness
        '
        Me.Pad1Thickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Pad1Thickness.AllowClipboardKeys = True
        Me.Pad1Thickness.AllowNull = True
        Me.Pad1Thickness.Border = Pad1Border
        Me.Pad1Thickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Pad1Thickness.DecimalPlaces = 3
        Me.Pad1Thickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Pad1Thickness.FixedPoint = True
        Me.Pad1Thickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad1Thickness.Location = New System.Drawing.Point(97, 187)
        Me.Pad1Thickness.MaxValue = 99.999R
        Me.Pad1Thickness.MinValue = 0.0R
        Me.Pad1Thickness.Name = "Pad1Thickness"
        Me.Pad1Thickness.Size = New System.Drawing.Size(64, 20)
        Me.Pad1Thickness.TabIndex = 7
        Me.Pad1Thickness.Text = "0.000"
        '
        'Pad2Thickness
        '
        Me.Pad2Thickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Pad2Thickness.AllowClipboardKeys = True
        Me.Pad2Thickness.AllowNull = True
        Me.Pad2Thickness.Border = Pad2Border
        Me.Pad2Thickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Pad2Thickness.DecimalPlaces = 3
        Me.Pad2Thickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Pad2Thickness.FixedPoint = True
        Me.Pad2Thickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad2Thickness.Location = New System.Drawing.Point(273, 188)
        Me.Pad2Thickness.MaxValue = 99.999R
        Me.Pad2Thickness.MinValue = 0.0R
        Me.Pad2Thickness.Name = "Pad2Thickness"
        Me.Pad2Thickness.Size = New System.Drawing.Size(64, 20)
        Me.Pad2Thickness.TabIndex = 9
        Me.Pad2Thickness.Text = "0.000"
        '
        'Pad3Thickness
        '
        Me.Pad3Thickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Pad3Thickness.AllowClipboardKeys = True
        Me.Pad3Thickness.AllowNull = True
        Me.Pad3Thickness.Border = Pad3Border
        Me.Pad3Thickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Pad3Thickness.DecimalPlaces = 3
        Me.Pad3Thickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Pad3Thickness.FixedPoint = True
        Me.Pad3Thickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad3Thickness.Location = New System.Drawing.Point(451, 187)
        Me.Pad3Thickness.MaxValue = 99.999R
        Me.Pad3Thickness.MinValue = 0.0R
        Me.Pad3Thickness.Name = "Pad3Thickness"
        Me.Pad3Thickness.Size = New System.Drawing.Size(64, 20)
        Me.Pad3Thickness.TabIndex = 11
        Me.Pad3Thickness.Text = "0.000"
        '
        'Pad4Thickness
        '
        Me.Pad4Thickness.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Pad4Thickness.AllowClipboardKeys = True
        Me.Pad4Thickness.AllowNull = True
        Me.Pad4Thickness.Border = Pad4Border
        Me.Pad4Thickness.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Pad4Thickness.DecimalPlaces = 3
        Me.Pad4Thickness.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Pad4Thickness.FixedPoint = True
        Me.Pad4Thickness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pad4Thickness.Location = New System.Drawing.Point(628, 187)
        Me.Pad4Thickness.MaxValue = 99.999R
        Me.Pad4Thickness.MinValue = 0.0R
        Me.Pad4Thickness.Name = "Pad4Thickness"
        Me.Pad4Thickness.Size = New System.Drawing.Size(64, 20)
        Me.Pad4Thickness.TabIndex = 13
        Me.Pad4Thickness.Text = "0.000"
        '
        'Proposed1
        '
        Me.Proposed1.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Proposed1.AllowClipboardKeys = True
        Me.Proposed1.AllowNull = True
        Me.Proposed1.Border = Proposed1Border
        Me.Proposed1.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Proposed1.DecimalPlaces = 3
        Me.Proposed1.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Proposed1.FixedPoint = True
        Me.Proposed1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proposed1.Location = New System.Drawing.Point(77, 335)
        Me.Proposed1.MaxValue = 9999.999R
        Me.Proposed1.MinValue = -99.999R
        Me.Proposed1.Name = "Proposed1"
        Me.Proposed1.Size = New System.Drawing.Size(87, 20)
        Me.Proposed1.TabIndex = 17
        Me.Proposed1.Text = "0000.000"
        '
        'Proposed2
        '
        Me.Proposed2.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Proposed2.AllowClipboardKeys = True
        Me.Proposed2.AllowNull = True
        Me.Proposed2.Border = Proposed2Border
        Me.Proposed2.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Proposed2.DecimalPlaces = 3
        Me.Proposed2.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Proposed2.FixedPoint = True
        Me.Proposed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proposed2.Location = New System.Drawing.Point(186, 335)
        Me.Proposed2.MaxValue = 9999.999R
        Me.Proposed2.MinValue = -99.999R
        Me.Proposed2.Name = "Proposed2"
        Me.Proposed2.Size = New System.Drawing.Size(87, 20)
        Me.Proposed2.TabIndex = 21
        Me.Proposed2.Text = "0000.000"
        '
        'Proposed3
        '
        Me.Proposed3.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Proposed3.AllowClipboardKeys = True
        Me.Proposed3.AllowNull = True
        Me.Proposed3.Border = Proposed3Border
        Me.Proposed3.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Proposed3.DecimalPlaces = 3
        Me.Proposed3.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Proposed3.FixedPoint = True
        Me.Proposed3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proposed3.Location = New System.Drawing.Point(297, 335)
        Me.Proposed3.MaxValue = 9999.999R
        Me.Proposed3.MinValue = -99.999R
        Me.Proposed3.Name = "Proposed3"
        Me.Proposed3.Size = New System.Drawing.Size(87, 20)
        Me.Proposed3.TabIndex = 25
        Me.Proposed3.Text = "0000.000"
        '
        'Proposed4
        '
        Me.Proposed4.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Proposed4.AllowClipboardKeys = True
        Me.Proposed4.AllowNull = True
        Me.Proposed4.Border = Proposed4Border
        Me.Proposed4.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Proposed4.DecimalPlaces = 3
        Me.Proposed4.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Proposed4.FixedPoint = True
        Me.Proposed4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proposed4.Location = New System.Drawing.Point(405, 337)
        Me.Proposed4.MaxValue = 9999.999R
        Me.Proposed4.MinValue = -99.999R
        Me.Proposed4.Name = "Proposed4"
        Me.Proposed4.Size = New System.Drawing.Size(87, 20)
        Me.Proposed4.TabIndex = 29
        Me.Proposed4.Text = "0000.000"
        '
        'Proposed5
        '
        Me.Proposed5.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Proposed5.AllowClipboardKeys = True
        Me.Proposed5.AllowNull = True
        Me.Proposed5.Border = Proposed5Border
        Me.Proposed5.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Proposed5.DecimalPlaces = 3
        Me.Proposed5.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Proposed5.FixedPoint = True
        Me.Proposed5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proposed5.Location = New System.Drawing.Point(515, 337)
        Me.Proposed5.MaxValue = 9999.999R
        Me.Proposed5.MinValue = -99.999R
        Me.Proposed5.Name = "Proposed5"
        Me.Proposed5.Size = New System.Drawing.Size(87, 20)
        Me.Proposed5.TabIndex = 33
        Me.Proposed5.Text = "0000.000"
        '
        'Proposed6
        '
        Me.Proposed6.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Proposed6.AllowClipboardKeys = True
        Me.Proposed6.AllowNull = True
        Me.Proposed6.Border = Proposed6Border
        Me.Proposed6.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Proposed6.DecimalPlaces = 3
        Me.Proposed6.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Proposed6.FixedPoint = True
        Me.Proposed6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proposed6.Location = New System.Drawing.Point(626, 335)
        Me.Proposed6.MaxValue = 9999.999R
        Me.Proposed6.MinValue = -99.999R
        Me.Proposed6.Name = "Proposed6"
        Me.Proposed6.Size = New System.Drawing.Size(87, 20)
        Me.Proposed6.TabIndex = 37
        Me.Proposed6.Text = "0000.000"
        '
        'Ground1
        '
        Me.Ground1.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Ground1.AllowClipboardKeys = True
        Me.Ground1.AllowNull = True
        Me.Ground1.Border = Ground1Border
        Me.Ground1.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Ground1.DecimalPlaces = 3
        Me.Ground1.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Ground1.FixedPoint = True
        Me.Ground1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ground1.Location = New System.Drawing.Point(76, 367)
        Me.Ground1.MaxValue = 9999.999R
        Me.Ground1.MinValue = -99.999R
        Me.Ground1.Name = "Ground1"
        Me.Ground1.Size = New System.Drawing.Size(87, 20)
        Me.Ground1.TabIndex = 18
        Me.Ground1.Text = "0000.000"
        '
        'Ground2
        '
        Me.Ground2.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Ground2.AllowClipboardKeys = True
        Me.Ground2.AllowNull = True
        Me.Ground2.Border = Ground2Border
        Me.Ground2.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Ground2.DecimalPlaces = 3
        Me.Ground2.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Ground2.FixedPoint = True
        Me.Ground2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ground2.Location = New System.Drawing.Point(185, 366)
        Me.Ground2.MaxValue = 9999.999R
        Me.Ground2.MinValue = -99.999R
        Me.Ground2.Name = "Ground2"
        Me.Ground2.Size = New System.Drawing.Size(87, 20)
        Me.Ground2.TabIndex = 22
        Me.Ground2.Text = "0000.000"
        '
        'Ground3
        '
        Me.Ground3.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Ground3.AllowClipboardKeys = True
        Me.Ground3.AllowNull = True
        Me.Ground3.Border = Ground3Border
        Me.Ground3.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Ground3.DecimalPlaces = 3
        Me.Ground3.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Ground3.FixedPoint = True
        Me.Ground3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ground3.Location = New System.Drawing.Point(296, 366)
        Me.Ground3.MaxValue = 9999.999R
        Me.Ground3.MinValue = -99.999R
        Me.Ground3.Name = "Ground3"
        Me.Ground3.Size = New System.Drawing.Size(87, 20)
        Me.Ground3.TabIndex = 26
        Me.Ground3.Text = "0000.000"
        '
        'Ground4
        '
        Me.Ground4.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Ground4.AllowClipboardKeys = True
        Me.Ground4.AllowNull = True
        Me.Ground4.Border = Ground4Border
        Me.Ground4.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Ground4.DecimalPlaces = 3
        Me.Ground4.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Ground4.FixedPoint = True
        Me.Ground4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ground4.Location = New System.Drawing.Point(405, 366)
        Me.Ground4.MaxValue = 9999.999R
        Me.Ground4.MinValue = -99.999R
        Me.Ground4.Name = "Ground4"
        Me.Ground4.Size = New System.Drawing.Size(87, 20)
        Me.Ground4.TabIndex = 30
        Me.Ground4.Text = "0000.000"
        '
        'Ground5
        '
        Me.Ground5.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Ground5.AllowClipboardKeys = True
        Me.Ground5.AllowNull = True
        Me.Ground5.Border = Ground5Border
        Me.Ground5.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Ground5.DecimalPlaces = 3
        Me.Ground5.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Ground5.FixedPoint = True
        Me.Ground5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ground5.Location = New System.Drawing.Point(515, 366)
        Me.Ground5.MaxValue = 9999.999R
        Me.Ground5.MinValue = -99.999R
        Me.Ground5.Name = "Ground5"
        Me.Ground5.Size = New System.Drawing.Size(87, 20)
        Me.Ground5.TabIndex = 34
        Me.Ground5.Text = "0000.000"
        '
        'Ground6
        '
        Me.Ground6.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Ground6.AllowClipboardKeys = True
        Me.Ground6.AllowNull = True
        Me.Ground6.Border = Ground6Border
        Me.Ground6.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Ground6.DecimalPlaces = 3
        Me.Ground6.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Ground6.FixedPoint = True
        Me.Ground6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ground6.Location = New System.Drawing.Point(626, 365)
        Me.Ground6.MaxValue = 9999.999R
        Me.Ground6.MinValue = -99.999R
        Me.Ground6.Name = "Ground6"
        Me.Ground6.Size = New System.Drawing.Size(87, 20)
        Me.Ground6.TabIndex = 38
        Me.Ground6.Text = "0000.000"
        '
        'Station1
        '
        Me.Station1.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Station1.AllowClipboardKeys = True
        Me.Station1.AllowNull = True
        Me.Station1.Border = Station1Border
        Me.Station1.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Station1.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Station1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station1.Location = New System.Drawing.Point(79, 299)
        Me.Station1.MaxValue = 9999
        Me.Station1.MinValue = 0
        Me.Station1.Name = "Station1"
        Me.Station1.Size = New System.Drawing.Size(47, 20)
        Me.Station1.TabIndex = 15
        Me.Station1.Text = "0000"
        '
        'Station2
        '
        Me.Station2.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Station2.AllowClipboardKeys = True
        Me.Station2.AllowNull = True
        Me.Station2.Border = Station2Border
        Me.Station2.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Station2.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Station2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station2.Location = New System.Drawing.Point(187, 298)
        Me.Station2.MaxValue = 9999
        Me.Station2.MinValue = 0
        Me.Station2.Name = "Station2"
        Me.Station2.Size = New System.Drawing.Size(47, 20)
        Me.Station2.TabIndex = 19
        Me.Station2.Text = "0000"
        '
        'Station3
        '
        Me.Station3.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Station3.AllowClipboardKeys = True
        Me.Station3.AllowNull = True
        Me.Station3.Border = Station3Border
        Me.Station3.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Station3.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Station3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station3.Location = New System.Drawing.Point(300, 297)
        Me.Station3.MaxValue = 9999
        Me.Station3.MinValue = 0
        Me.Station3.Name = "Station3"
        Me.Station3.Size = New System.Drawing.Size(47, 20)
        Me.Station3.TabIndex = 23
        Me.Station3.Text = "0000"
        '
        'Station4
        '
        Me.Station4.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Station4.AllowClipboardKeys = True
        Me.Station4.AllowNull = True
        Me.Station4.Border = Station4Border
        Me.Station4.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Station4.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Station4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station4.Location = New System.Drawing.Point(408, 297)
        Me.Station4.MaxValue = 9999
        Me.Station4.MinValue = 0
        Me.Station4.Name = "Station4"
        Me.Station4.Size = New System.Drawing.Size(47, 20)
        Me.Station4.TabIndex = 27
        Me.Station4.Text = "0000"
        '
        'Station5
        '
        Me.Station5.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Station5.AllowClipboardKeys = True
        Me.Station5.AllowNull = True
        Me.Station5.Border = Station5Border
        Me.Station5.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Station5.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Station5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station5.Location = New System.Drawing.Point(518, 297)
        Me.Station5.MaxValue = 9999
        Me.Station5.MinValue = 0
        Me.Station5.Name = "Station5"
        Me.Station5.Size = New System.Drawing.Size(47, 20)
        Me.Station5.TabIndex = 31
        Me.Station5.Text = "0000"
        '
        'Station6
        '
        Me.Station6.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Station6.AllowClipboardKeys = True
        Me.Station6.AllowNull = True
        Me.Station6.Border = Station6Border
        Me.Station6.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Station6.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Station6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Station6.Location = New System.Drawing.Point(625, 297)
        Me.Station6.MaxValue = 9999
        Me.Station6.MinValue = 0
        Me.Station6.Name = "Station6"
        Me.Station6.Size = New System.Drawing.Size(47, 20)
        Me.Station6.TabIndex = 35
        Me.Station6.Text = "0000"
        '
        'Plus1
        '
        Me.Plus1.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Plus1.AllowClipboardKeys = True
        Me.Plus1.AllowNull = True
        Me.Plus1.Border = Plus1Border
        Me.Plus1.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Plus1.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Plus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus1.Location = New System.Drawing.Point(144, 298)
        Me.Plus1.MaxValue = 99
        Me.Plus1.MinValue = 0
        Me.Plus1.Name = "Plus1"
        Me.Plus1.Size = New System.Drawing.Size(30, 20)
        Me.Plus1.TabIndex = 16
        Me.Plus1.Text = "00"
        '
        'Plus2
        '
        Me.Plus2.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Plus2.AllowClipboardKeys = True
        Me.Plus2.AllowNull = True
        Me.Plus2.Border = Plus2Border
        Me.Plus2.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Plus2.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Plus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus2.Location = New System.Drawing.Point(256, 298)
        Me.Plus2.MaxValue = 99
        Me.Plus2.MinValue = 0
        Me.Plus2.Name = "Plus2"
        Me.Plus2.Size = New System.Drawing.Size(30, 20)
        Me.Plus2.TabIndex = 20
        Me.Plus2.Text = "00"
        '
        'Plus3
        '
        Me.Plus3.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Plus3.AllowClipboardKeys = True
        Me.Plus3.AllowNull = True
        Me.Plus3.Border = Plus3Border
        Me.Plus3.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Plus3.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Plus3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus3.Location = New System.Drawing.Point(365, 297)
        Me.Plus3.MaxValue = 99
        Me.Plus3.MinValue = 0
        Me.Plus3.Name = "Plus3"
        Me.Plus3.Size = New System.Drawing.Size(30, 20)
        Me.Plus3.TabIndex = 24
        Me.Plus3.Text = "00"
        '
        'Plus4
        '
        Me.Plus4.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Plus4.AllowClipboardKeys = True
        Me.Plus4.AllowNull = True
        Me.Plus4.Border = Plus4Border
        Me.Plus4.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Plus4.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Plus4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus4.Location = New System.Drawing.Point(473, 297)
        Me.Plus4.MaxValue = 99
        Me.Plus4.MinValue = 0
        Me.Plus4.Name = "Plus4"
        Me.Plus4.Size = New System.Drawing.Size(30, 20)
        Me.Plus4.TabIndex = 28
        Me.Plus4.Text = "00"
        '
        'Plus5
        '
        Me.Plus5.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Plus5.AllowClipboardKeys = True
        Me.Plus5.AllowNull = True
        Me.Plus5.Border = Plus5Border
        Me.Plus5.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Plus5.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Plus5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus5.Location = New System.Drawing.Point(583, 297)
        Me.Plus5.MaxValue = 99
        Me.Plus5.MinValue = 0
        Me.Plus5.Name = "Plus5"
        Me.Plus5.Size = New System.Drawing.Size(30, 20)
        Me.Plus5.TabIndex = 32
        Me.Plus5.Text = "00"
        '
        'Plus6
        '
        Me.Plus6.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.Plus6.AllowClipboardKeys = True
        Me.Plus6.AllowNull = True
        Me.Plus6.Border = Plus6Border
        Me.Plus6.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.Plus6.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.Plus6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Plus6.Location = New System.Drawing.Point(691, 297)
        Me.Plus6.MaxValue = 99
        Me.Plus6.MinValue = 0
        Me.Plus6.Name = "Plus6"
        Me.Plus6.Size = New System.Drawing.Size(30, 20)
        Me.Plus6.TabIndex = 36
        Me.Plus6.Text = "00"
        '
        'LongTip
        '
        Me.LongTip.BackColor = System.Drawing.Color.Silver
        Me.LongTip.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LongTip.Location = New System.Drawing.Point(7, 477)
        Me.LongTip.Name = "LongTip"
        Me.LongTip.Size = New System.Drawing.Size(724, 54)
        Me.LongTip.TabIndex = 89
        Me.LongTip.Text = "Label1"
        Me.LongTip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(7, 252)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(718, 14)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Records For Header Max 250"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.Location = New System.Drawing.Point(10, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(718, 14)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Headers Max 50"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UnderCut
        '
        Me.UnderCut.AlignHorz = FarPoint.Win.Input.HorizontalAlignment.Near
        Me.UnderCut.AllowClipboardKeys = True
        Me.UnderCut.AllowNull = True
        Me.UnderCut.Border = UnderCutBorder
        Me.UnderCut.ButtonMarginColor = System.Drawing.SystemColors.Control
        Me.UnderCut.DecimalPlaces = 3
        Me.UnderCut.EditModeCursorPosition = FarPoint.Win.Input.EditModeCursorPosition.End
        Me.UnderCut.FixedPoint = True
        Me.UnderCut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnderCut.Location = New System.Drawing.Point(399, 224)
        Me.UnderCut.MaxValue = 99.999R
        Me.UnderCut.MinValue = 0.0R
        Me.UnderCut.Name = "UnderCut"
        Me.UnderCut.Size = New System.Drawing.Size(64, 20)
        Me.UnderCut.TabIndex = 14
        Me.UnderCut.Text = "0.000"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(738, 539)
        Me.ControlBox = False
        Me.Controls.Add(Me.UnderCut)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LongTip)
        Me.Controls.Add(Me.Plus6)
        Me.Controls.Add(Me.Plus5)
        Me.Controls.Add(Me.Plus4)
        Me.Controls.Add(Me.Plus3)
        Me.Controls.Add(Me.Plus2)
        Me.Controls.Add(Me.Plus1)
        Me.Controls.Add(Me.Station6)
        Me.Controls.Add(Me.Station5)
        Me.Controls.Add(Me.Station4)
        Me.Controls.Add(Me.Station3)
        Me.Controls.Add(Me.Station2)
        Me.Controls.Add(Me.Station1)
        Me.Controls.Add(Me.Ground6)
        Me.Controls.Add(Me.Ground5)
        Me.Controls.Add(Me.Ground4)
        Me.Controls.Add(Me.Ground3)
        Me.Controls.Add(Me.Ground2)
        Me.Controls.Add(Me.Ground1)
        Me.Controls.Add(Me.Proposed6)
        Me.Controls.Add(Me.Proposed5)
        Me.Controls.Add(Me.Proposed4)
        Me.Controls.Add(Me.Proposed3)
        Me.Controls.Add(Me.Proposed2)
        Me.Controls.Add(Me.Proposed1)
        Me.Controls.Add(Me.Pad4Thickness)
        Me.Controls.Add(Me.Pad3Thickness)
        Me.Controls.Add(Me.Pad2Thickness)
        Me.Controls.Add(Me.Pad1Thickness)
        Me.Controls.Add(Me.SubgradeThickness)
        Me.Controls.Add(Me.BaseThickness)
        Me.Controls.Add(Me.Surface_Thickness)
        Me.Controls.Add(Me.SpinPrevHeader)
        Me.Controls.Add(Me.SpinNextHeader)
        Me.Controls.Add(Me.SpinFirstRec)
        Me.Controls.Add(Me.SpinLastRec)
        Me.Controls.Add(Me.SpinPrevRec)
        Me.Controls.Add(Me.SpinNextRec)
        Me.Controls.Add(Me.Cmd_Copy_Prev)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Pad4Label)
        Me.Controls.Add(Me.Pad3Label)
        Me.Controls.Add(Me.Pad2Label)
        Me.Controls.Add(Me.Pad1Label)
        Me.Controls.Add(Me.Location1)
        Me.Controls.Add(Me.Project1)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11_4)
        Me.Controls.Add(Me.Label10_4)
        Me.Controls.Add(Me.Label9_4)
        Me.Controls.Add(Me.Label11_3)
        Me.Controls.Add(Me.Label10_3)
        Me.Controls.Add(Me.Label9_3)
        Me.Controls.Add(Me.Label11_2)
        Me.Controls.Add(Me.Label10_2)
        Me.Controls.Add(Me.Label9_2)
        Me.Controls.Add(Me.Label11_1)
        Me.Controls.Add(Me.Label10_1)
        Me.Controls.Add(Me.Label9_1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1_1)
        Me.Controls.Add(Me.Sta1Label)
        Me.Controls.Add(Me.Label1_2)
        Me.Controls.Add(Me.Sta2Label)
        Me.Controls.Add(Me.Label1_6)
        Me.Controls.Add(Me.Sta6Label)
        Me.Controls.Add(Me.Label1_5)
        Me.Controls.Add(Me.Sta5Label)
        Me.Controls.Add(Me.Label1_4)
        Me.Controls.Add(Me.Sta4Label)
        Me.Controls.Add(Me.Label1_3)
        Me.Controls.Add(Me.Sta3Label)
        Me.Controls.Add(Me.Label2_1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Density Log Book Plots - Embankment, Subgrade & Base - non SI"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
