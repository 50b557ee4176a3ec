<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Plot_Display
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Mnu_Help As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_Prev As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_Next As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_Exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Plot_Display))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.Mnu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Reset = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Print_Current = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Print_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Prev = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Next = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mnu_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_Help, Me.Mnu_Reset, Me.Mnu_Print, Me.Mnu_Prev, Me.Mnu_Next, Me.Mnu_Exit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(493, 24)
        Me.MainMenu1.TabIndex = 0
        '
        'Mnu_Help
        '
        Me.Mnu_Help.Name = "Mnu_Help"
        Me.Mnu_Help.Size = New System.Drawing.Size(44, 20)
        Me.Mnu_Help.Text = "Help"
        '
        'Mnu_Reset
        '
        Me.Mnu_Reset.Name = "Mnu_Reset"
        Me.Mnu_Reset.Size = New System.Drawing.Size(47, 20)
        Me.Mnu_Reset.Text = "Reset"
        Me.Mnu_Reset.Visible = False
        '
        'Mnu_Print
        '
        Me.Mnu_Print.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_Print_Current, Me.Mnu_Print_All})
        Me.Mnu_Print.Name = "Mnu_Print"
        Me.Mnu_Print.Size = New System.Drawing.Size(44, 20)
        Me.Mnu_Print.Text = "Print"
        '
        'Mnu_Print_Current
        '
        Me.Mnu_Print_Current.Name = "Mnu_Print_Current"
        Me.Mnu_Print_Current.Size = New System.Drawing.Size(142, 22)
        Me.Mnu_Print_Current.Text = "Print Current"
        '
        'Mnu_Print_All
        '
        Me.Mnu_Print_All.Name = "Mnu_Print_All"
        Me.Mnu_Print_All.Size = New System.Drawing.Size(142, 22)
        Me.Mnu_Print_All.Text = "Print All"
        '
        'Mnu_Prev
        '
        Me.Mnu_Prev.BackColor = System.Drawing.Color.LightGray
        Me.Mnu_Prev.Name = "Mnu_Prev"
        Me.Mnu_Prev.Size = New System.Drawing.Size(74, 20)
        Me.Mnu_Prev.Text = "Prev Sheet"
        '
        'Mnu_Next
        '
        Me.Mnu_Next.Name = "Mnu_Next"
        Me.Mnu_Next.Size = New System.Drawing.Size(75, 20)
        Me.Mnu_Next.Text = "Next Sheet"
        '
        'Mnu_Exit
        '
        Me.Mnu_Exit.Name = "Mnu_Exit"
        Me.Mnu_Exit.Size = New System.Drawing.Size(54, 20)
        Me.Mnu_Exit.Text = "Return"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowPrintToFile = False
        Me.PrintDialog1.ShowHelp = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Plot_Display
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(493, 314)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(112, 102)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Plot_Display"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Mnu_Reset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Print_Current As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_Print_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
End Class
