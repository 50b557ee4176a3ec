Public Class Main_Form

    Dim MyResult As DialogResult
    Dim File_Information As System.IO.FileInfo
    Dim Recovery_Flag As Boolean

''' <summary>
''' Answering Yes cancels the close so the user can save first. Answering No closes without saving.
''' </summary>
Private Sub Main_Form_FormClosing(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.FormClosingEventArgs) _
 Handles Me.FormClosing

    If DENSITY.File_Saved = False Then 'test for saved condition
    MyResult = MessageBox.Show("Save the data file", _
            "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
    If MyResult = DialogResult.Yes Then
        e.Cancel = True
        Exit Sub
    End If
End If
' Removing the recovery file marks a proper exit. Load shows the recovery box only when this file
' is still there. The name is relative, so it resolves against the current directory, as in Load
' and Cmd_Yes_Click.
System.IO.File.Delete("Recovery.rcv")
End Sub
Private Sub Main_Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
   
    ' Integer properties round the halved value, e.g. (1920 - 620) / 2 = 650.
    Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

    Recovery_Flag = False
    Call DENSITY.INIT_arrays()

    Label1.Text = ""

    DENSITY.File_Saved = True 'Setup initial flags
    DENSITY.File_Selected = False
    DENSITY.HelpFile = "ZalriTos.chm"

    ' Eng_Opt is checked by default, so "E" matches the starting radio state.
    DENSITY.eng_or_met = "E"
    DENSITY.Selected_Input_File = ""   'clean data file string
    Call Init_Setup()
    DENSITY.Last_Path = My.Application.Info.DirectoryPath
    ' Hold Current Data directory for Open and Save as Dialogs
    DENSITY.TmpPath = My.Application.Info.DirectoryPath
    'INSTALLATION PATH

    DENSITY.Soft_ver = My.Application.Info.Version.Major & _
    "." & My.Application.Info.Version.Minor & "." & _
     My.Application.Info.Version.Revision
    Dim starttext As String
    starttext = "To Get Started" & vbCrLf
    starttext = starttext & "Select Englsh or Metric" & vbCrLf & "Then select Continue"

    If DENSITY.eng_or_met = "E" Then
        Me.Text = "Earthwork Records System Plots " & _
        " - non SI"
    Else
        Me.Text = "Earthwork Records System Plots  - SI"
    End If
    ' The recovery box sits over the file buttons and stays on top until YES or NO is pressed.
    If System.IO.File.Exists("Recovery.rcv") = True Then
        RecoverBox.Visible = True
        RecoverBox.BringToFront()
    End If
End Sub

''' <summary>
''' Switching units raises CheckedChanged on both options. Both handlers set the same unit and call
''' Init_Setup, so the result does not depend on which fires first.
''' </summary>
Private Sub Eng_Opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Eng_Opt.CheckedChanged
    If Eng_Opt.Checked = True Then
        DENSITY.eng_or_met = "E"
        Me.Text = "Earthwork Records System Plots " & _
                 DENSITY.Soft_ver & " - non SI"
        Eng_Opt.BackColor = Color.SkyBlue
        Met_Opt.BackColor = Color.LightYellow
        Call Init_Setup()
    Else
        DENSITY.eng_or_met = "M"
        Met_Opt.BackColor = Color.SkyBlue
        Eng_Opt.BackColor = Color.LightYellow
        Call Init_Setup()
    End If
End Sub

Private Sub Met_Opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Met_Opt.CheckedChanged
    If Met_Opt.Checked = True Then
        DENSITY.eng_or_met = "M"
        Me.Text = "Earthwork Records System Plots " & _
                DENSITY.Soft_ver & " - SI"
        Met_Opt.BackColor = Color.SkyBlue
        Eng_Opt.BackColor = Color.LightYellow
        Call Init_Setup()
    Else
        DENSITY.eng_or_met = "E"
        Eng_Opt.BackColor = Color.SkyBlue
        Met_Opt.BackColor = Color.LightYellow
        Call Init_Setup()
    End If
End Sub

''' <summary>
''' Sets the unit-dependent values for the current eng_or_met. UCase accepts "e" or "m". Any other
''' value shows a message and ends the program.
''' </summary>
Private Sub Init_Setup()

    Select Case UCase(DENSITY.eng_or_met)
        Case "M" 'Set Metric
            Call DENSITY.Met_Pipe_Size()
            DENSITY.Lift_Value = 0.15
            DENSITY.File_Mask = "DLM"
            DENSITY.sub_units = 1000

        Case "E" 'Set English
            Call DENSITY.Eng_Pipe_Size()
            DENSITY.Lift_Value = 0.5
            DENSITY.File_Mask = "DLE"
            DENSITY.sub_units = 12

        Case Else
            MsgBox("Command Line  properties must include an 'E' or 'M' to specify English or Metric" & Chr(13) & _
                    " ie " & My.Application.Info.DirectoryPath & "\ZALRITO.EXE M")
            End
    End Select

    DENSITY.pagenum = 15
    DENSITY.pipe_type(1) = "Round Concrete Pipe"
    DENSITY.pipe_type(2) = "Corrugated Metal Pipe"
    DENSITY.pipe_type(3) = "Elliptical Concrete Pipe"
    DENSITY.pipe_type(4) = "PVC Pipe"
    DENSITY.pipe_type(5) = "Cast Iron Pipe"
    DENSITY.pipe_type(6) = "Box Culvert"

    ' Init_Setup runs on every unit change, so these period labels are reset to "1" each time.
    form1.Label12.Text = "1" ' Default data periods for dThe holder labels in form2
    Form2.Label20.Text = "1"
    Form2.Label21.Text = "1"
End Sub

Private Sub Btn_Exit_Click(sender As Object, e As System.EventArgs) Handles Btn_Exit.Click

    If DENSITY.File_Saved = False Then    'Test for Saved file before exit
        MyResult = MessageBox.Show("Save the data file", _
                "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Yes only returns to the form. The user still has to press Save or Save As.
        If MyResult = DialogResult.Yes Then
            Exit Sub
        End If
    End If

    ' Setting the flag first stops FormClosing from prompting a second time. FormClosing then
    ' deletes the recovery file.
    DENSITY.File_Saved = True 'Setup for exit
    ' Errors are ignored from here to the end of the sub, including while deleting the .IPF files
    ' and closing.
    On Error Resume Next

    For Each foundFile As String In _
    My.Computer.FileSystem.GetFiles( _
        My.Application.Info.DirectoryPath, _
        Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.ipf")

        ' Deletes every *.ipf plot file at the top level of the install directory.
        My.Computer.FileSystem.DeleteFile(foundFile)
    Next

    Me.Close()                          'close the window

End Sub

Private Sub Mnu_About_Click(sender As Object, e As System.EventArgs) Handles Mnu_About.Click
    Aboutscreen.Show()
End Sub

Private Sub Cmd_New_File_Click(sender As Object, e As System.EventArgs) Handles Cmd_New_File.Click
    If DENSITY.File_Saved = False Then
        MyResult = MessageBox.Show("Save the data file", _
                "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If MyResult = DialogResult.Yes Then
            Exit Sub
        End If
    End If
    DENSITY.INIT_arrays() 'Clean the arrays
    ' A new file counts as unsaved right away, so closing will prompt.
    DENSITY.File_Saved = False 'Set save flag
    DENSITY.Drainage_Rec_Pos = 1 'setup for write of drainage data
    'made up to hold seperate grain size test
    DENSITY.Rec002_count = 1
    DENSITY.Recline_count = 1
    DENSITY.Selected_Input_File = ""    'initialize file name
    Label1.Text = "Starting a New File"
    DENSITY.File_Selected = True
End Sub

Private Sub Cmd_Open_File_Click(sender As Object, e As System.EventArgs) Handles Cmd_Open_File.Click

    If DENSITY.File_Saved = False Then   ' Test for saved condition
        MyResult = MessageBox.Show("Save the data file", _
                "Save File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If MyResult = DialogResult.Yes Then
            Exit Sub
        End If
    End If
    'Make the dialog window do what we want
    'Add open directory as path of last data file
    CMDialog1Open.DefaultExt = DENSITY.File_Mask
    ' For example, a File_Mask of "DLE" gives the filter "*.DLE" plus "All Files".
    CMDialog1Open.Filter = "Earthwork Records System *." & DENSITY.File_Mask & "|*." _
      & DENSITY.File_Mask & "|All Files *.*|*.*"
    CMDialog1Open.InitialDirectory = DENSITY.TmpPath
    CMDialog1Open.FileName = ""
    CMDialog1Open.DefaultExt = DENSITY.File_Mask
    CMDialog1Open.RestoreDirectory = True
    CMDialog1Open.CheckFileExists = True
    CMDialog1Open.CheckPathExists = True
    CMDialog1Open.ShowReadOnly = False

    'Open the Window 
    MyResult = CMDialog1Open.ShowDialog()

    ' Cancel leaves the records and the file name as they were.
    If MyResult = DialogResult.Cancel Then
        Exit Sub
    Else
        DENSITY.INIT_arrays() 'Clean up the arrays
        DENSITY.Selected_Input_File = CMDialog1Open.FileName 'set Open File name and path
        File_Information = My.Computer.FileSystem.GetFileInfo(DENSITY.Selected_Input_File)
        Label1.Text = File_Information.Name 'Write out file name to Main File
        DENSITY.Drainage_Rec_Pos = 1 'setup for write of drainage data
        'Previously Rec01 - changed for second page
        'made up to hold seperate grain size test
        DENSITY.Rec002_count = 1
        DENSITY.Recline_count = 1
        DENSITY.ReadFile_Delim(DENSITY.Selected_Input_File)   'read in data file
        ' An opened file is marked unsaved even before any edit.
        DENSITY.File_Saved = False
        ' The counters are set to 1 both before and after the read, so writes always start at 1,
        ' whatever the read leaves behind.
        DENSITY.Drainage_Rec_Pos = 1 'setup for write of drainage data
        'Previously Rec01 - changed for second page
        'made up to hold seperate grain size test
        DENSITY.Rec002_count = 1
        DENSITY.Recline_count = 1
        DENSITY.File_Selected = True
    End If
End Sub

Private Sub Cmd_Drainage_Click(sender As Object, e As System.EventArgs) Handles Cmd_Drainage.Click

    If DENSITY.File_Selected = False Then 'Make sure a file has been opened first
        MyResult = MessageBox.Show("Start a new file or Open an existing File", _
                "", MessageBoxButtons.OK, MessageBoxIcon.Question)
        Exit Sub
    Else
        form1.ShowDialog() 'go to drainage window
        MyResult = MessageBox.Show("Now would be a good time to save the data", _
                "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ' Any visit to the data form marks the file unsaved, even when nothing was changed.
        DENSITY.File_Saved = False
    End If
End Sub


Private Sub Cmd_Embankment_Click(sender As Object, e As System.EventArgs) Handles Cmd_Embankment.Click
    If DENSITY.File_Selected = False Then 'Need a data file to edit to new or old
        MyResult = MessageBox.Show("Start a new file or Open an existing File", _
                "", MessageBoxButtons.OK, MessageBoxIcon.Question)
        Exit Sub
    Else
        Form2.ShowDialog() ' go to embankment Form
        MyResult = MessageBox.Show("Now would be a good time to save the data", _
                "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        DENSITY.File_Saved = False
    End If
End Sub

''' <summary>
''' An empty name means a new or recovered file, which has to go through Save As.
''' </summary>
Private Sub Cmd_Save_File_Click(sender As Object, e As System.EventArgs) Handles Cmd_Save_File.Click
    'save as with default file name (orignal opened file
    If DENSITY.Selected_Input_File.Trim = "" Then 'Write out the data file with origanal name
        'Need a data file to save to
        MyResult = MessageBox.Show("This is a new file, Use save as", _
                "Save Data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
    End If
    'Put it all in the file
    DENSITY.WriteFile_DeLim(DENSITY.Selected_Input_File)
    DENSITY.File_Saved = True 'Record the save flag
End Sub

Private Sub Cmd_SaveAs_File_Click(sender As Object, e As System.EventArgs) Handles Cmd_SaveAs_File.Click
    'save as with dialog for file name
    If DENSITY.Selected_Input_File.Trim = "" Then 'Write out the data file with Save As Name
        CMDialog1Save.FileName = ""
    Else
        File_Information = My.Computer.FileSystem.GetFileInfo(DENSITY.Selected_Input_File)
        CMDialog1Save.FileName = File_Information.Name 'Put out DEFAULT FILE NAME IF IT EXISTS

    End If

    'Set File Mask and default file name and open saveas window
    CMDialog1Save.RestoreDirectory = True
    ' Save As starts in Last_Path, while Open starts in TmpPath. Both begin as the install
    ' directory.
    CMDialog1Save.InitialDirectory = DENSITY.Last_Path
    CMDialog1Save.DefaultExt = DENSITY.File_Mask
    CMDialog1Save.Filter = "Earthwork Records System *." & DENSITY.File_Mask & "|*." _
           & DENSITY.File_Mask & "|All Files *.*|*.*"

    'Open the dialog box 

    MyResult = CMDialog1Save.ShowDialog()

    ' On Cancel, the file name and the saved flag stay as they were.
    If MyResult = DialogResult.Cancel Then
        Exit Sub

    End If

    ' The chosen path becomes the current file, so a later Save writes to it.
    DENSITY.Selected_Input_File = CMDialog1Save.FileName 'take file path and name from dialog box 
    DENSITY.WriteFile_DeLim(DENSITY.Selected_Input_File) 'save the data
    DENSITY.File_Saved = True 'record save
    'Write out file name to Main File
    File_Information = My.Computer.FileSystem.GetFileInfo(DENSITY.Selected_Input_File)
    Label1.Text = File_Information.Name 'Write out file name to Main File
End Sub

Private Sub Mnu_Help_Click(sender As Object, e As System.EventArgs) Handles Mnu_Help.Click
    ' Call Help of the file ceated to edit this help topic. Build Path Push F1
    Help.ShowHelp(Dum1, DENSITY.HelpFile, HelpNavigator.TopicId, "102")
End Sub

Private Sub Cmd_No_Click(sender As Object, e As System.EventArgs) Handles Cmd_No.Click
    Recovery_Flag = False 'don't open recovery file
    RecoverBox.Visible = False 'Close Recovery box
End Sub

Private Sub Cmd_Yes_Click(sender As Object, e As System.EventArgs) Handles Cmd_Yes.Click
    Recovery_Flag = True 'OPEN RECOVERY FILE
    ' File_Selected stays False while the recovery file is read and is set True only afterwards.
    DENSITY.File_Selected = False
    DENSITY.File_Saved = False
    ' This is the same file Load checks for, because Windows file names ignore case.
    DENSITY.ReadFile_Delim("recovery.rcv")  'open known recovery file name
    RecoverBox.Visible = False 'Close Recovery
    ' Recovered data has no file name, so Save refuses it and Save As opens with a blank name.
    DENSITY.Selected_Input_File = "" 'Clean up file name
    DENSITY.File_Selected = True
End Sub
End Class
