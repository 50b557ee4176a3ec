' Handlers for a records form that edits embankment, subgrade and base data, held in DENSITY as
' header records (REC002) and, for each header, numbered lines (Recline). The pair Rec002_count
' and Recline_count names the header and line being edited, and populate_Screen copies that slot
' into the text boxes. Before a plot build and when the form closes, writescreen puts the screen
' back into the arrays and WriteFile_DeLim writes Recovery.rcv. A build lists every filled line,
' lets the user pick lines and a starting page, writes one IPF per pick, and then opens
' Plot_Select. The delete handlers shift later slots down one place and then redraw the same
' indices.
Option Strict Off
Option Explicit On
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form
	
    Public Sub Mnu_Build_Ipf_Files_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Build_Ipf_Files.Click
        Dim s_temp As String
        Dim rec As Short
        Dim line As Short
        Dim x As Short

        ' The cancel flag is cleared at the start of each build.
        DENSITY.cancel_build = 0

        ' While the old files are deleted, any runtime error skips to the next statement, so a file
        ' that cannot be deleted does not stop the build.
        On Error Resume Next
        'first delete all files that end with .IPF
        Dim files = My.Computer.FileSystem.GetFiles( _
        My.Application.Info.DirectoryPath, _
         FileIO.SearchOption.SearchTopLevelOnly, "*.ipf")
        For Each fil As String In files
            System.IO.File.Delete(fil)
        Next
        ' Any later failure, such as a start page that is no number, ends the build with a message.
        On Error GoTo Build_Failed

        ' The current screen is saved and the recovery file is written before anything is listed,
        ' so unsaved edits are both listed and kept.
        writescreen(DENSITY.Rec002_count, DENSITY.Recline_count)
        WriteFile_DeLim("Recovery.rcv")

        ' Both tables are cleared from slot 0 up. A shorter list in this build leaves no entries
        ' from an earlier build.
        For x = 0 To DENSITY.Max_Drainage_Recs
            'initialize the array
            DENSITY.IPF_Files(x).IPF_Fname = ""
            DENSITY.IPF_Files(x).IPF_Desc = ""
            DENSITY.IPF_Files(x).IPF_Selected = False
            DENSITY.IPF_Files(x).IPF_Pgnum = 0
            DENSITY.IPF_Files(x).IPF_Rec = 0
            DENSITY.IPF_Files(x).IPF_Line = 0

            DENSITY.Selected_Plot_Files(x).IPF_Fname = ""
            DENSITY.Selected_Plot_Files(x).IPF_Desc = ""
            DENSITY.Selected_Plot_Files(x).IPF_Selected = False
            DENSITY.Selected_Plot_Files(x).IPF_Pgnum = 0
            DENSITY.Selected_Plot_Files(x).IPF_Rec = 0
            DENSITY.Selected_Plot_Files(x).IPF_Line = 0
        Next x

        Dim counter As Short
        Dim s_temp1 As String
        counter = 0
        line = 1
        ' Headers with a blank Proj1 are skipped. Within a header, the first line whose P1 and P2
        ' stations are both blank ends that header's list, so lines after a gap are not offered.
        For rec = 1 To DENSITY.Max_Embankment_Recs
            If DENSITY.REC002(rec).Proj1.Trim <> "" Then
                For line = 1 To DENSITY.Max_Embankment_Lines_Recs
                    If DENSITY.Recline(rec, line, 1).P1_sta.Trim = "" And DENSITY.Recline(rec, line, 1).P2_sta.Trim = "" Then Exit For

                    ' The description is the formatted station, a plus sign, the plus, " | " and
                    ' the header's location. IPF_Rec and IPF_Line record where the line came from,
                    ' and filled slots start at 1.
                    s_temp1 = Format_Number(DENSITY.Recline(rec, line, 1).P1_sta, "0", 4) & "+"
                    s_temp1 = s_temp1 & Format_Number(DENSITY.Recline(rec, line, 1).P1_plus, "00", 2) & " | " & DENSITY.REC002(rec).Location.Trim
                    counter = counter + 1
                    DENSITY.IPF_Files(counter).IPF_Desc = s_temp1
                    DENSITY.IPF_Files(counter).IPF_Rec = rec
                    DENSITY.IPF_Files(counter).IPF_Line = line
                Next line
            End If
        Next rec

        ' counter is 0 only when no header has a listed line.
        If counter = 0 Then
            MyResult = System.Windows.Forms.MessageBox.Show("No Data to Plot", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        InputList_Title = "1st Sta | Remarks"
        ' Every IPF_Selected flag was set False above, so only this dialog can mark entries for
        ' the loop below.
        inputlist.ShowDialog()
        If InputList_Cancel = True Then Exit Sub

        ' Str gives the current page number as the default text. A blank answer cancels the build.
        ' Text that is not a number raises an error and goes to Build_Failed.
        s_temp = InputBox("Enter the starting Page Number or '0' for no page numbers", "Pages", Str(pagenum))
        If s_temp.Trim = "" Then Exit Sub
        pagenum = System.Convert.ToDecimal(s_temp)

        x = 0
        ' x counts the picks, so Selected_Plot_Files is filled from slot 1 with no gaps, even when
        ' the picks in IPF_Files are spread out.
        For line = 1 To DENSITY.Max_Drainage_Recs
            'go thru the ipf array  and pick out all the checked files and call the ipf writing routine
            If DENSITY.IPF_Files(line).IPF_Selected = True Then
                rec = DENSITY.IPF_Files(line).IPF_Rec
                Dim l As Short
                l = DENSITY.IPF_Files(line).IPF_Line
                ' The record and line are passed through locals, and whatever values the call
                ' leaves in them are stored back into the entry.
                IPF_Routines.ipf_embank(rec, l, pagenum)
                DENSITY.IPF_Files(line).IPF_Line = l
                DENSITY.IPF_Files(line).IPF_Rec = rec

                x = x + 1
                'keep track of the files that where selected
                DENSITY.Selected_Plot_Files(x).IPF_Selected = True
                DENSITY.Selected_Plot_Files(x).IPF_Fname = DENSITY.IPF_Fname
                ' The page number is padded to four characters in front of the description. For
                ' example, page 7 gives "   7" and then "12+50 | ...".
                DENSITY.Selected_Plot_Files(x).IPF_Desc = DENSITY.pagenum.ToString("0").PadLeft(4) & DENSITY.IPF_Files(line).IPF_Desc
                'increment the page number only if we have page numbers
                If DENSITY.pagenum > 0 Then DENSITY.pagenum = DENSITY.pagenum + 1
            End If
        Next line


        Plot_Select.ShowDialog()
        ' Exit Sub keeps a successful build from falling into the error message below.
        Exit Sub
Build_Failed:
        MyResult = System.Windows.Forms.MessageBox.Show("Plots not prepared: " & Err.Description, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub
    Private Sub Cmd_Copy_Prev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Copy_Prev.Click
        ' There is nothing before header 1, so this runs only from header 2 on. The fields go into
        ' the text boxes only, and Undercut is not copied.
        If DENSITY.Rec002_count > 1 Then
            Project1.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Proj1.Trim
            Surface_Thickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Surfthk.Trim
            BaseThickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Basethk.Trim
            SubgradeThickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).SUBGthk.Trim
            Location1.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Location.Trim
            Pad1Label.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad1lbl.Trim
            Pad2Label.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad2lbl.Trim
            Pad3Label.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad3lbl.Trim
            Pad4Label.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad4lbl.Trim
            Pad1Thickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad1thk.Trim
            Pad2Thickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad2thk.Trim
            Pad3Thickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad3thk.Trim
            Pad4Thickness.Text = DENSITY.REC002(DENSITY.Rec002_count - 1).Pad4thk.Trim

        End If

    End Sub

	Public Sub Del_Embank_Header_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Del_Embank_Header.Click
        ' vbNo has the same value as DialogResult.No, so the comparison below works. No is also
        ' the default button.
        Const IDNO As Short = vbNo

        Dim msg As String
        msg = "Confirm Header Deletion" & vbCrLf
        msg = msg & "WARNING: All associated records will be deleted!"
        MyResult = System.Windows.Forms.MessageBox.Show(msg, "Delete Current Header", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If MyResult = IDNO Then Exit Sub

        ' Headers after the current one move down one slot together with all their lines, and slot
        ' 50 and its lines are then reset to the empty REC002a and Reclinea.
        For Rec_num As Integer = DENSITY.Rec002_count + 1 To DENSITY.Max_Embankment_Recs

            DENSITY.REC002(Rec_num - 1) = DENSITY.REC002(Rec_num)
            ' Each moved header takes all of its lines with it. Once copied, the source lines are
            ' reset, so the last slot's lines end up empty.
            For l As Integer = 1 To DENSITY.Max_Embankment_Lines_Recs
                DENSITY.Recline(Rec_num - 1, l, 1) = DENSITY.Recline(Rec_num, l, 1)
                DENSITY.Recline(Rec_num - 1, l, 2) = DENSITY.Recline(Rec_num, l, 2)
                DENSITY.Recline(Rec_num, l, 1) = DENSITY.Reclinea(1, 1, 1)
                DENSITY.Recline(Rec_num, l, 2) = DENSITY.Reclinea(1, 1, 1)
            Next l
        Next Rec_num
        ' When the current header is the last slot, the loop does not run, and only this header
        ' reset happens.
        DENSITY.REC002(DENSITY.Max_Embankment_Recs) = DENSITY.REC002a
        ' The indices do not change, so the screen now shows the header that moved into the
        ' current slot.
        populate_Screen(DENSITY.Rec002_count, DENSITY.Recline_count)

    End Sub

	Public Sub Del_Embank_Rec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Del_Embank_Rec.Click
        Const IDNO As Short = vbNo

        Dim msg As String
        msg = "Confirm Record Deletion"
        MyResult = System.Windows.Forms.MessageBox.Show(msg, "Delete Current Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If MyResult = IDNO Then Exit Sub
        ' Lines after the current one, within the current header only, move down one slot, and
        ' the last slot is emptied.
        For Rec_num As Integer = DENSITY.Recline_count + 1 To DENSITY.Max_Embankment_Lines_Recs

            ' Both the station record (index 1) and the ground elevation record (index 2) of each
            ' line are moved.
            DENSITY.Recline(DENSITY.Rec002_count, Rec_num - 1, 1) = DENSITY.Recline(DENSITY.Rec002_count, Rec_num, 1)
            DENSITY.Recline(DENSITY.Rec002_count, Rec_num - 1, 2) = DENSITY.Recline(DENSITY.Rec002_count, Rec_num, 2)
        Next Rec_num
        DENSITY.Recline(DENSITY.Rec002_count, DENSITY.Max_Embankment_Lines_Recs, 1) = DENSITY.Reclinea(1, 1, 1)
        DENSITY.Recline(DENSITY.Rec002_count, DENSITY.Max_Embankment_Lines_Recs, 2) = DENSITY.Reclinea(1, 1, 1)

        ' The current line number stays the same, so the following line now shows in its place.
        populate_Screen(DENSITY.Rec002_count, DENSITY.Recline_count)

    End Sub

	Private Sub Form2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any value other than "E" gives the SI title.
        If DENSITY.eng_or_met = "E" Then
            Me.Text = "Earthwork Records System Plots - Embankment, Subgrade & Base - non SI"
        Else
            Me.Text = "Earthwork Records System Plots - Embankment, Subgrade & Base - SI"
        End If

        ' The plot selection dialog reuses this title.
        DENSITY.Plot_Select_Title = Me.Text

        DENSITY.Help_TopicId = "109"

        ' Centered on the primary screen. For example, a 1920-pixel-wide screen and an 800-pixel
        ' form give Left = 560.
        Me.Left = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2) 'center the form
        Me.Top = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

        Rec002_count = 1
        Recline_count = 1
        populate_Screen(Rec002_count, Recline_count)
        Project1.Focus()
        Project1.SelectAll()
    End Sub
    Private Sub Form2_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The same save and recovery pair runs at the start of a build, so closing keeps the last
        ' edits.
        writescreen(Rec002_count, Recline_count)
        WriteFile_DeLim("Recovery.rcv")

    End Sub
    ''' <summary>
    ''' The indices are passed ByRef, but they are only read here. Callers keep their values.
    ''' </summary>
    Private Sub populate_Screen(ByRef Index As Short, ByRef index2 As Short)
        
		Project1.Text = DENSITY.REC002(Index).Proj1.Trim
		Surface_Thickness.Text = DENSITY.REC002(Index).Surfthk.Trim
		BaseThickness.Text = DENSITY.REC002(Index).Basethk.Trim
		SubgradeThickness.Text = DENSITY.REC002(Index).SUBGthk.Trim
		Location1.Text = DENSITY.REC002(Index).Location.Trim
		Pad1Label.Text = DENSITY.REC002(Index).Pad1lbl.Trim
		Pad1Thickness.Text = DENSITY.REC002(Index).Pad1thk.Trim
		Pad2Label.Text = DENSITY.REC002(Index).Pad2lbl.Trim
		Pad2Thickness.Text = DENSITY.REC002(Index).Pad2thk.Trim
		Pad3Label.Text = DENSITY.REC002(Index).Pad3lbl.Trim
		Pad3Thickness.Text = DENSITY.REC002(Index).Pad3thk.Trim
		Pad4Label.Text = DENSITY.REC002(Index).Pad4lbl.Trim
		Pad4Thickness.Text = DENSITY.REC002(Index).Pad4thk.Trim
		UnderCut.Text = DENSITY.REC002(Index).Undercut.Trim
		
        ' The first record of the line holds station, plus and proposed elevation for each of the
        ' six points. Only its elevation fields are shown from the second record, as ground.
        Station1.Text = DENSITY.Recline(Index, index2, 1).P1_sta.Trim
        Plus1.Text = DENSITY.Recline(Index, index2, 1).P1_plus.Trim
        Proposed1.Text = DENSITY.Recline(Index, index2, 1).P1_elevation.Trim
        Ground1.Text = DENSITY.Recline(Index, index2, 2).P1_elevation.Trim

        Station2.Text = DENSITY.Recline(Index, index2, 1).P2_sta.Trim
        Plus2.Text = DENSITY.Recline(Index, index2, 1).P2_plus.Trim
        Proposed2.Text = DENSITY.Recline(Index, index2, 1).P2_elevation.Trim
        Ground2.Text = DENSITY.Recline(Index, index2, 2).P2_elevation.Trim

        Station3.Text = DENSITY.Recline(Index, index2, 1).P3_sta.Trim
        Plus3.Text = DENSITY.Recline(Index, index2, 1).P3_plus.Trim
        Proposed3.Text = DENSITY.Recline(Index, index2, 1).P3_elevation.Trim
        Ground3.Text = DENSITY.Recline(Index, index2, 2).P3_elevation.Trim

        Station4.Text = DENSITY.Recline(Index, index2, 1).P4_sta.Trim
        Plus4.Text = DENSITY.Recline(Index, index2, 1).P4_plus.Trim
        Proposed4.Text = DENSITY.Recline(Index, index2, 1).P4_elevation.Trim
        Ground4.Text = DENSITY.Recline(Index, index2, 2).P4_elevation.Trim

        Station5.Text = DENSITY.Recline(Index, index2, 1).P5_sta.Trim
        Plus5.Text = DENSITY.Recline(Index, index2, 1).P5_PLUS.Trim
        Proposed5.Text = DENSITY.Recline(Index, index2, 1).P5_elevation.Trim
        Ground5.Text = DENSITY.Recline(Index, index2, 2).P5_elevation.Trim


        Station6.Text = DENSITY.Recline(Index, index2, 1).P6_sta.Trim
        Plus6.Text = DENSITY.Recline(Index, index2, 1).P6_PLUS.Trim
        Proposed6.Text = DENSITY.Recline(Index, index2, 1).P6_elevation.Trim
        Ground6.Text = DENSITY.Recline(Index, index2, 2).P6_elevation.Trim



        ' These labels show the current header and line numbers.
        Label20.Text = Index.ToString("0")
        Label21.Text = index2.ToString("0")

    End Sub

End Class
