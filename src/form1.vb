' Edits an array of drainage pipe records one record at a time and builds plot files from them.
' populate_Screen copies the record at Drainage_Rec_Pos into the controls, and writescreen copies
' the controls back. Each spin button, the close handler and the build menu call writescreen
' first, then move the position or read the array. The pipe type list drives the size list through
' the pipe_diameter table, Verify_Psize checks the typed size against the same table, and the spin
' buttons refuse to move when the size is not in it. Leaving a flow line field fills the matching
' bottom elevation, and leaving s1 or s2 copies elevations from another record with the same
' structure number. The build menu lists records that have a project number, calls Ipf_Drain for
' each one picked with a running page number, and hands the results to Plot_Select.
Option Strict Off
Option Explicit On
Partial Friend Class form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Holds the button of the last message box; only the delete confirmation reads it back.
    ''' </summary>
    Dim MyResult As DialogResult
    ''' <summary>
    ''' Builds plot files for chosen records. Old .ipf files in the program folder are removed, the
    ''' screen is saved and the recovery file is written, and one list entry is made per record with
    ''' a project number. After the user picks entries and a start page, Ipf_Drain runs for each
    ''' pick, and the results are packed from slot 1 into Selected_Plot_Files for Plot_Select.
    ''' </summary>
    Public Sub Mnu_Build_Ipf_Files_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Build_Ipf_Files.Click

        Dim temp_string, foundFile As String
        Dim Selected_no, Start_Rec_no, IPF_File_no As Short
        ' Reset before each build; nothing else in this form reads it.
        cancel_build = 0

        On Error Resume Next
        With My.Computer.FileSystem
            ' A plot file that cannot be deleted is skipped.
            For Each foundFile In .GetFiles(My.Application.Info.DirectoryPath, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.ipf")
                IO.File.Delete(foundFile)
            Next foundFile
        End With
        ' Any later failure, such as a start page that is no number, ends the build with a message.
        On Error GoTo Build_Failed

        ' Saving the screen first means the record being edited is both in the recovery file and
        ' in the records the build lists below.
        writescreen(Drainage_Rec_Pos)

        WriteFile_DeLim("Recovery.rcv")

        Dim i As Short
        ' Both arrays are cleared over the index range of IPF_Files, slot 0 included, so entries
        ' left from an earlier build cannot stay selected; the fill loops below start at slot 1.
        For i = 0 To UBound(IPF_Files)
            IPF_Files(i).IPF_Fname = ""
            IPF_Files(i).IPF_Desc = ""
            IPF_Files(i).IPF_Selected = False
            IPF_Files(i).IPF_Pgnum = 0
            IPF_Files(i).IPF_Rec = 0
            IPF_Files(i).IPF_Line = 0

            Selected_Plot_Files(i).IPF_Fname = ""
            Selected_Plot_Files(i).IPF_Desc = ""
            Selected_Plot_Files(i).IPF_Selected = False
            Selected_Plot_Files(i).IPF_Pgnum = 0
            Selected_Plot_Files(i).IPF_Rec = 0
            Selected_Plot_Files(i).IPF_Line = 0

        Next i

        i = 0
        ' Entries are packed: i counts only records with a project number, and IPF_Rec maps each
        ' entry back to its record. With records 1 and 3 filled and 2 blank, entry 1 points to
        ' record 1 and entry 2 to record 3.
        For Start_Rec_no = 1 To UBound(Drainage_Recs)
            If Not Drainage_Recs(Start_Rec_no).Proj1.Trim = "" Then
                ' The structure number is padded to ten characters so the remarks line up under
                ' InputList_Title; "A12" becomes "A12" plus seven spaces, then " | " and the
                ' remarks.
                temp_string = Drainage_Recs(Start_Rec_no).Str_no_1.Trim.PadRight(10)
                temp_string = temp_string & " | " & Drainage_Recs(Start_Rec_no).Remarks.Trim
                i = i + 1
                IPF_Files(i).IPF_Selected = False
                IPF_Files(i).IPF_Desc = temp_string
                IPF_Files(i).IPF_Rec = Start_Rec_no
            End If
        Next Start_Rec_no
        ' i is still zero only when no record has a project number, so there is nothing to offer.
        If i = 0 Then
            MyResult = MessageBox.Show("No Data to Plot", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        InputList_Title = "Structure  " & "| " & "Remarks"
        inputlist.ShowDialog()

        ' inputlist marks chosen entries through IPF_Selected and reports cancelling through
        ' InputList_Cancel.
        If InputList_Cancel = True Then Exit Sub

        ' The last page number is offered as the default. A blank answer, which InputBox also
        ' returns on Cancel, ends the build before any file is made.
        temp_string = InputBox("Enter the starting Page Number or '0' for no page numbers", "Pages", pagenum.ToString("0"))
        If temp_string.Trim = "" Then Exit Sub
        pagenum = CType(temp_string, Decimal)

        Selected_no = 0
        ' Entries past the filled ones were cleared above, so they are never selected and are
        ' skipped.
        For IPF_File_no = 1 To UBound(IPF_Files)
            If (IPF_Files(IPF_File_no).IPF_Selected = True) Then

                ' Ipf_Drain leaves the name of the file it made in IPF_Fname, which is read right
                ' after the call and before the next pick overwrites it.
                Ipf_Drain(IPF_Files(IPF_File_no).IPF_Rec, pagenum)

                Selected_no = Selected_no + 1

                Selected_Plot_Files(Selected_no).IPF_Selected = True
                Selected_Plot_Files(Selected_no).IPF_Fname = IPF_Fname
                ' The page number is right-aligned in four characters ahead of the entry text;
                ' page 7 gives "   7A12 ...", and with numbering off every entry starts with "
                ' 0".
                Selected_Plot_Files(Selected_no).IPF_Desc = pagenum.ToString("0").PadLeft(4) & IPF_Files(IPF_File_no).IPF_Desc
                ' Pages advance only when numbering is on. Starting at 5 with three picks gives 5,
                ' 6 and 7, and pagenum is left at 8, which becomes the default for the next build.
                If pagenum > 0 Then pagenum = pagenum + 1
            End If
        Next IPF_File_no

        Plot_Select.ShowDialog()
        Exit Sub
' Reached from any error after the handler is set. Err.Description is shown and Plot_Select is not
' opened.
Build_Failed:
        MyResult = MessageBox.Show("Plots not prepared: " & Err.Description, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Saves the screen and jumps to record 1. A return of 0 (a table size that is not in the
    ''' table) blocks the move, while -1 (blank size or a type with no table) lets it through.
    ''' </summary>
    Private Sub SpinDown2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinDown2.Click
        Dim junk As Integer
        LongTip.Text = ""
        junk = Verify_Psize()
        If junk = 0 Then
            MyResult = MessageBox.Show("Invalid Pipe Size, please correct", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            writescreen(Drainage_Rec_Pos)
            Drainage_Rec_Pos = 1
            populate_Screen(Drainage_Rec_Pos)
            Label12.Text = Drainage_Rec_Pos.ToString("0")
        End If
    End Sub

    ''' <summary>
    ''' Moves one record forward. The position advances only when the project number is filled, so a
    ''' blank record reloads itself and the user cannot step past it.
    ''' </summary>
    Private Sub SpinUp1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinUp1.Click

        Dim junk As Integer
        LongTip.Text = ""
        ' At the last array slot the move is refused before anything is saved.
        If Drainage_Rec_Pos = UBound(Drainage_Recs) Then
            LongTip.Text = "250 drainage records is the maximum for this program."
            MyResult = MessageBox.Show("250 drainage records is the maximum for this program.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            junk = Verify_Psize()
            If junk = 0 Then
                MyResult = MessageBox.Show("Invalid Pipe Size, please correct", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                writescreen(Drainage_Rec_Pos)
                If Project1.Text <> "" And Drainage_Rec_Pos < UBound(Drainage_Recs) Then
                    Drainage_Rec_Pos = Drainage_Rec_Pos + 1
                End If
                populate_Screen(Drainage_Rec_Pos)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deleting shifts every later record down one slot and blanks the last slot, then shows the
    ''' same position, which now holds the following record. Deleting record 3 of 5 makes old 4 the
    ''' new 3 and old 5 the new 4. No is the default button, so Enter does not delete.
    ''' </summary>
    Public Sub Del_Drain_rec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Del_Drain_Rec.Click

        MyResult = MessageBox.Show("Confirm Record Deletion", "Delete Current Record", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If MyResult = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim i As Integer

        For i = Drainage_Rec_Pos + 1 To Max_Drainage_Recs
            Drainage_Recs(i - 1) = Drainage_Recs(i)
        Next i
        Drainage_Recs(Max_Drainage_Recs) = Drainage_Rec_Blank
        populate_Screen(Drainage_Rec_Pos)

    End Sub

    ''' <summary>
    ''' Releases the form's resources once it has closed.
    ''' </summary>
    Private Sub form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Sets up unit-dependent precision and limits, centres the form, and loads the pipe type list.
    ''' eng_or_met "E" gives two decimals; anything else gives three decimals and limits one tenth
    ''' as large, e.g. 9999.99 versus 999.999 for the length.
    ''' </summary>
    Private Sub form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        If eng_or_met = "E" Then
            Me.Text = "Earthwork Records System Plots - Drainage Structures - non SI"
            PLength.DecimalPlaces = 2
            PLength.MaxValue = 9999.99
            Tos1.DecimalPlaces = 2
            Tos1.MaxValue = 999.99
            Fos1.DecimalPlaces = 2
            Fos1.MaxValue = 999.99
            Bos1.DecimalPlaces = 2
            Bos1.MaxValue = 999.99
            Tos2.DecimalPlaces = 2
            Tos2.MaxValue = 999.99
            Fos2.DecimalPlaces = 2
            Fos2.MaxValue = 999.99
            Bos2.DecimalPlaces = 2
            Bos2.MaxValue = 999.99
        Else
            Me.Text = "Earthwork Records System Plots - Drainage Structures - SI"
            PLength.DecimalPlaces = 3
            PLength.MaxValue = 999.999
            Tos1.DecimalPlaces = 3
            Tos1.MaxValue = 99.999
            Fos1.DecimalPlaces = 3
            Fos1.MaxValue = 99.999
            Bos1.DecimalPlaces = 3
            Bos1.MaxValue = 99.999
            Tos2.DecimalPlaces = 3
            Tos2.MaxValue = 99.999
            Fos2.DecimalPlaces = 3
            Fos2.MaxValue = 99.999
            Bos2.DecimalPlaces = 3
            Bos2.MaxValue = 99.999
        End If

        ' Plot_Select_Title and Help_TopicId are shared values set here for other forms to read.
        Plot_Select_Title = Me.Text
        Help_TopicId = "108"

        ' The halved difference is rounded on assignment; a 1920-wide screen and an 800-wide form
        ' give Left = 560.
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        ' Type codes 1 to 6 sit at list indices 0 to 5. writescreen stores index + 1, and
        ' populate_Screen maps the code back to code - 1, so the list order must match these
        ' codes.
        pipe_type(1) = "Round Concrete Pipe"
        pipe_type(2) = "Corrugated Metal Pipe"
        pipe_type(3) = "Elliptical Concrete Pipe"
        pipe_type(4) = "PVC Pipe"
        pipe_type(5) = "Cast Iron Pipe"
        pipe_type(6) = "Box Culvert"
        Label12.Text = "1"
        Dim i As Integer
        For i = 1 To 6
            PTYPE.Items.Add(pipe_type(i))
        Next i
        ' Changing the selection from none to the first type raises SelectedIndexChanged, which
        ' builds the size list.
        PTYPE.SelectedIndex = 0

        Drainage_Rec_Pos = 1
        populate_Screen(Drainage_Rec_Pos)
        Project1.Focus()

    End Sub

    ''' <summary>
    ''' Runs on every close, including through Mnu_Return, so the current screen always reaches the
    ''' recovery file.
    ''' </summary>
    Private Sub form1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        writescreen(Drainage_Rec_Pos)
        WriteFile_DeLim("Recovery.rcv")

    End Sub
    ''' <summary>
    ''' Fills the size list for the selected type. List indices 0 to 2 read pipe_diameter column
    ''' Ptindex: column 1 for indices 0 and 1, column 2 for index 2, each with its own row count.
    ''' Other types get the single entry "Any". The entry matching Psize is then selected.
    ''' </summary>
    Private Sub populate_psize_combo()

        Dim no_of_pipe_sizes As Short, pipe_index, selected_text As Integer
        Combo1.Items.Clear()

        If PTYPE.SelectedIndex = 0 Or PTYPE.SelectedIndex = 1 Or PTYPE.SelectedIndex = 2 Then
            no_of_pipe_sizes = Pipe_Count_Cmp
            Ptindex = 1
            If PTYPE.SelectedIndex = 2 Then
                Ptindex = 2
                no_of_pipe_sizes = Pipe_Count_Ecp
            End If
            If PTYPE.SelectedIndex = 0 Then
                Ptindex = 1
                no_of_pipe_sizes = Pipe_Count_Rcp
            End If
            For pipe_index = 1 To no_of_pipe_sizes
                ' Str puts a leading space before positive numbers, so sizes copied from this list
                ' into Psize carry that space; the numeric checks in Verify_Psize accept it.
                Combo1.Items.Add(Str(pipe_diameter(pipe_index, Ptindex)))
            Next pipe_index
            selected_text = Verify_Psize()
            ' Verify_Psize gives the 1-based table row, hence row - 1. A return of 0 (size not in
            ' table) also gives -1, so both a blank size and an unknown size show no selection.
            If selected_text < 0 Then
                Combo1.SelectedIndex = -1
            Else
                Combo1.SelectedIndex = selected_text - 1
            End If
        Else
            Combo1.Items.Add("Any")
            ' Selecting "Any" raises SelectedIndexChanged, but that handler never copies "Any"
            ' into Psize, so a typed size survives.
            Combo1.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Shows the record at Index in every control, then sets the pipe type and rebuilds the size
    ''' list so that it matches the record's size.
    ''' </summary>
    Private Sub populate_Screen(ByRef Index As Short)

        Project1.Text = Drainage_Recs(Index).Proj1
        If Drainage_Recs(Index).Proj1 = "" Then Psize.Text = "-1"
        remarks.Text = Drainage_Recs(Index).Remarks
        s1.Text = Drainage_Recs(Index).Str_no_1
        Tos1.Text = Drainage_Recs(Index).Top_of_str_1
        Fos1.Text = Drainage_Recs(Index).Fl_of_str_1
        Bos1.Text = Drainage_Recs(Index).BOTTOM_of_str_1
        s2.Text = Drainage_Recs(Index).Str_no_2
        Tos2.Text = Drainage_Recs(Index).Top_of_str_2
        Fos2.Text = Drainage_Recs(Index).Fl_of_str_2
        Bos2.Text = Drainage_Recs(Index).BOTTOM_of_str_2
        PLength.Text = Drainage_Recs(Index).Length_str
        Psize.Text = Drainage_Recs(Index).Pipe_size

        ' The type starts at the first entry. A blank stored code, or one outside 1 to 6, leaves
        ' it there, and a record with no project number is forced back to it.
        PTYPE.SelectedIndex = 0
        If Drainage_Recs(Index).Pipe_type.Trim <> "" Then
            Dim i As Integer
            For i = 1 To 6
                If CType(Drainage_Recs(Index).Pipe_type, Decimal) = i Then
                    PTYPE.SelectedIndex = i - 1
                    Exit For
                End If

            Next i
        End If

        If Drainage_Recs(Index).Proj1.Trim = "" Then PTYPE.SelectedIndex = 0

        If PTYPE.SelectedIndex = 2 Then
            Ptindex = 2
        Else
            Ptindex = 1
        End If
        ' Called directly because setting SelectedIndex to the value it already has raises no
        ' change event, so the size list would otherwise keep the previous record's selection.
        populate_psize_combo()
        Label12.Text = Index.ToString("0")

    End Sub

    ''' <summary>
    ''' Selecting all the text lets typing replace the old project number.
    ''' </summary>
    Private Sub Project1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Project1.GotFocus
        Project1.SelectAll()
        LongTip.Text = "Enter the eleven digits of the state project number."
    End Sub
    ''' <summary>
    ''' Enter moves focus along a fixed chain: Project1, remarks, PLength, PTYPE, then Combo1 or
    ''' Psize, s1, Tos1, Fos1, Bos1, s2, Tos2, Fos2 and Bos2. Setting Handled stops the default
    ''' Enter handling.
    ''' </summary>
    Private Sub Project1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Project1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            remarks.Focus()
        End If

    End Sub
    Private Sub PTYPE_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles PTYPE.GotFocus
        LongTip.Text = "Select the type of the pipe from the Pull Down menu"
    End Sub
    Private Sub PTYPE_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles PTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' With no size table there is nothing to choose in Combo1, so focus goes straight to
            ' the typed size.
            If Combo1.Text <> "Any" Then
                Combo1.Focus()
            Else
                Psize.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A new type needs a new size list, and the current size is reselected in it if it is there.
    ''' </summary>
    Private Sub PTYPE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PTYPE.SelectedIndexChanged
        populate_psize_combo()

    End Sub
    Private Sub remarks_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles remarks.GotFocus
        remarks.SelectAll()
        LongTip.Text = "Enter a descriptive remark (40 characters max)"
    End Sub
    Private Sub remarks_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles remarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            PLength.Focus()
        End If
    End Sub
    Private Sub SpinDown1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinDown1.Click
        Dim junk As Integer
        LongTip.Text = ""
        junk = Verify_Psize()
        If junk = 0 Then
            MyResult = MessageBox.Show("Invalid Pipe Size, please correct", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            writescreen(Drainage_Rec_Pos)
            If Drainage_Rec_Pos > 1 Then
                Drainage_Rec_Pos = Drainage_Rec_Pos - 1
                populate_Screen(Drainage_Rec_Pos)
                Label12.Text = CStr(Drainage_Rec_Pos)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Saves the screen and jumps forward to the end of the run of filled records: it stops at the
    ''' last record whose next record has no project number, or at the last slot. With records 1 to
    ''' 4 filled and 5 blank, pressing it at record 2 lands on record 4.
    ''' </summary>
    Private Sub SpinUp2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinUp2.Click

        Dim junk As Integer
        LongTip.Text = ""
        If Drainage_Rec_Pos = UBound(Drainage_Recs) Then
            LongTip.Text = "250 drainage records is the maximum for this program."
            MyResult = MessageBox.Show("250 drainage records is the maximum for this program.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            junk = Verify_Psize()
            If junk = 0 Then
                MyResult = MessageBox.Show("Invalid Pipe Size, please correct", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                writescreen(Drainage_Rec_Pos)
                If Project1.Text <> "" And Drainage_Rec_Pos < UBound(Drainage_Recs) Then
                    While Not (Drainage_Recs(Drainage_Rec_Pos).Proj1 = "" Or Drainage_Rec_Pos = UBound(Drainage_Recs))
                        If Drainage_Recs(Drainage_Rec_Pos + 1).Proj1 = "" Then Exit While
                        Drainage_Rec_Pos = Drainage_Rec_Pos + 1
                    End While
                End If
                populate_Screen(Drainage_Rec_Pos)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns -1 when Psize is blank or the type has no size table (list index above 2), 0 when
    ''' the size is not numeric or not in the table, and otherwise the table row. If row 3 of the
    ''' column held 18, "18" and "18.0" would both return 3, because the compare is numeric and
    ''' exact. For list index 1, Ptindex is left as it was, so callers must have set it.
    ''' </summary>
    Private Function Verify_Psize() As Integer

        Dim no_of_pipe_sizes, pipe_index As Integer
        Verify_Psize = 0
        If Psize.Text.Trim = "" Then
            Verify_Psize = -1
            Exit Function
        End If

        If PTYPE.SelectedIndex >= 0 And PTYPE.SelectedIndex <= 2 Then
            no_of_pipe_sizes = Pipe_Count_Cmp
            If PTYPE.SelectedIndex = 2 Then
                Ptindex = 2
                no_of_pipe_sizes = Pipe_Count_Ecp
            End If
            If PTYPE.SelectedIndex = 0 Then
                Ptindex = 1
                no_of_pipe_sizes = Pipe_Count_Rcp
            End If
            ' A size that is no number is not in the table.
            If Not IsNumeric(Psize.Text) Then Exit Function
            For pipe_index = 1 To no_of_pipe_sizes
                If CType(Psize.Text, Double) = pipe_diameter(pipe_index, Ptindex) Then
                    Verify_Psize = pipe_index
                    Exit For
                End If
            Next pipe_index

        Else
            Verify_Psize = -1
        End If

    End Function

    ''' <summary>
    ''' Copies every control into the record at Index. The type is stored as list index + 1, giving
    ''' "1" to "6", or "0" when nothing is selected, which populate_Screen then treats as the first
    ''' type.
    ''' </summary>
    Private Sub writescreen(ByRef Index As Short)

        Drainage_Recs(Index).Proj1 = Project1.Text
        Drainage_Recs(Index).Remarks = remarks.Text
        Drainage_Recs(Index).Str_no_1 = s1.Text
        Drainage_Recs(Index).Top_of_str_1 = Tos1.Text
        Drainage_Recs(Index).Fl_of_str_1 = Fos1.Text
        Drainage_Recs(Index).BOTTOM_of_str_1 = Bos1.Text
        Drainage_Recs(Index).Str_no_2 = s2.Text
        Drainage_Recs(Index).Top_of_str_2 = Tos2.Text
        Drainage_Recs(Index).Fl_of_str_2 = Fos2.Text
        Drainage_Recs(Index).BOTTOM_of_str_2 = Bos2.Text
        Drainage_Recs(Index).Length_str = PLength.Text
        Drainage_Recs(Index).Pipe_size = Psize.Text
        Drainage_Recs(Index).Pipe_type = (PTYPE.SelectedIndex + 1).ToString("0")

    End Sub
    Private Sub Combo1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Combo1.GotFocus
        LongTip.Text = "This pull-down box lists the valid pipe sizes"
    End Sub
    ''' <summary>
    ''' Enter copies the chosen size into Psize as well as moving on, so the size is set even if the
    ''' selection did not change.
    ''' </summary>
    Private Sub Combo1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Combo1.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Psize.Focus()
            If Combo1.Text <> "Any" Then Psize.Text = Combo1.Text
        End If
    End Sub
    Private Sub Combo1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Combo1.SelectedIndexChanged
        ' Copies each table size the user picks into Psize.
        If Combo1.Text <> "Any" Then Psize.Text = Combo1.Text
    End Sub
    Private Sub Psize_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Psize.GotFocus
        LongTip.Text = "Select the size from the Valid Pipe Sizes menu or enter manually"
    End Sub
    Private Sub Psize_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Psize.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            s1.Focus()
        End If
    End Sub

    Private Sub PLength_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles PLength.GotFocus
        LongTip.Text = "Enter Length of the pipe in feet/meters"
    End Sub
    Private Sub PLength_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles PLength.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            PTYPE.Focus()
        End If
    End Sub
    Private Sub s1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles s1.GotFocus
        LongTip.Text = "Enter the structure identifier for the left end/down station structure"
    End Sub
    Private Sub s1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles s1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Tos1.Focus()
        End If
    End Sub
    Private Sub Tos1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Tos1.GotFocus
        LongTip.Text = "Enter the Top Elev / Grate Elev / Gutter Elevation for structure 1. Leave blank for Head wall, M.E.S. F.E.S. and Box Culvert."
    End Sub
    Private Sub Tos1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Tos1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Fos1.Focus()
        End If

    End Sub
    Private Sub Bos1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Bos1.GotFocus
        LongTip.Text = "This should be the bottom elevation of structure 1."
    End Sub
    Private Sub Bos1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Bos1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            s2.Focus()
        End If
    End Sub
    Private Sub s2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles s2.GotFocus
        LongTip.Text = "Enter the structure identifier for the right end/up station structure"
    End Sub
    Private Sub s2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles s2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Tos2.Focus()
        End If
    End Sub
    Private Sub Tos2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Tos2.GotFocus
        LongTip.Text = "Enter the Top Elev / Grate Elev / Gutter Elevation for structure 2. Leave blank for Head wall, M.E.S. F.E.S. and Box Culvert."
    End Sub
    Private Sub Tos2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Tos2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Fos2.Focus()
        End If
    End Sub
    Private Sub Fos2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Fos2.GotFocus
        LongTip.Text = "Enter the Flow Line of the pipe at structure 2. Leave blank for Box Culvert."
    End Sub
    Private Sub Fos2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Fos2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Bos2.Focus()
        End If
    End Sub
    Private Sub Fos1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Fos1.GotFocus
        LongTip.Text = "Enter the Flow Line of the pipe at structure 1. Leave blank for Box Culvert."
    End Sub
    Private Sub Fos1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Fos1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Bos1.Focus()
        End If
    End Sub
    Private Sub Bos2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Bos2.GotFocus
        LongTip.Text = "This should be the bottom elevation of structure 2."
    End Sub
    ''' <summary>
    ''' Each button turns light blue with a tip while focused and returns to gray with the tip
    ''' cleared when focus leaves; the spin buttons below clear the tip on focus as well.
    ''' </summary>
    Private Sub Cmd_save_quit_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Save_Quit.GotFocus
        LongTip.Text = "Click here to exit and save the current file"
        Cmd_Save_Quit.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub Cmd_NoSave_Quit_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_NoSave_Quit.GotFocus
        LongTip.Text = "Click here to quit without saving the current file"
        Cmd_NoSave_Quit.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub Cmd_Previous_Header_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Previous_Header.GotFocus
        LongTip.Text = "Click here to copy the project number from previous record"
        Cmd_Previous_Header.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub Cmd_Save_Quit_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Save_Quit.LostFocus
        Cmd_Save_Quit.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub
    Private Sub Cmd_NoSave_Quit_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_NoSave_Quit.LostFocus
        Cmd_NoSave_Quit.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub
    Private Sub Cmd_Previous_Header_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Previous_Header.LostFocus
        Cmd_Previous_Header.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub
    Private Sub SpinDown1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinDown1.GotFocus
        LongTip.Text = ""
        SpinDown1.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub SpinDown1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinDown1.LostFocus
        SpinDown1.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub
    Private Sub SpinUp1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinUp1.GotFocus
        LongTip.Text = ""
        SpinUp1.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub SpinUp1_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinUp1.LostFocus
        SpinUp1.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub
    Private Sub SpinDown2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinDown2.GotFocus
        LongTip.Text = ""
        SpinDown2.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub SpinDown2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinDown2.LostFocus
        SpinDown2.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub
    Private Sub SpinUp2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinUp2.GotFocus
        LongTip.Text = ""
        SpinUp2.BackColor = System.Drawing.Color.LightBlue
    End Sub
    Private Sub SpinUp2_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles SpinUp2.LostFocus
        SpinUp2.BackColor = System.Drawing.Color.LightGray
        LongTip.Text = ""
    End Sub

    ''' <summary>
    ''' Copies only the project number from the record before, then moves on to the remarks; on
    ''' record 1 it does nothing.
    ''' </summary>
    Private Sub Cmd_Previous_Header_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Previous_Header.Click
        If Drainage_Rec_Pos > 1 Then
            Project1.Text = Drainage_Recs(Drainage_Rec_Pos - 1).Proj1
            remarks.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Closing raises FormClosing, which saves the screen and writes the recovery file.
    ''' </summary>
    Private Sub Mnu_Return_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Return.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills Bos1 from the flow line of structure 1, overwriting any bottom elevation already
    ''' typed. List index 5 (Box Culvert) is skipped. A blank flow line cancels the focus change,
    ''' while a blank or unknown size only warns.
    ''' </summary>
    Private Sub Fos1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Fos1.Validating
        Dim temp_double As Double = 0
        Dim psizeno As Integer
        If PTYPE.SelectedIndex = 5 Then Exit Sub
        If Fos1.Text.Trim = "" Then
            MyResult = MessageBox.Show("Flow line of Structure 1 is required", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Fos1.Focus()
            Exit Sub
        End If

        If Psize.Text.Trim = "" Then
            MyResult = MessageBox.Show("Pipe size is required", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Psize.Focus()
            Exit Sub
        End If
        If PTYPE.SelectedIndex = 2 Then
            Ptindex = 2
        Else
            Ptindex = 1
        End If
        ' Bottom = flow line - Lift_Value, minus wall thickness / sub_units when the size is a
        ' table row. Types with no table (-1) subtract only Lift_Value. With flow 100, Lift_Value
        ' 0.25, thickness 2 and sub_units 10, the result is 99.55.
        temp_double = CType(CType(Fos1.Text.Trim, Decimal), Single) - Lift_Value
        psizeno = Verify_Psize()
        If psizeno = 0 Then
            MyResult = MessageBox.Show("Pipe size is invalid - check pipe size", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Psize.Focus()
            Exit Sub
        ElseIf psizeno > 0 Then
            ' The size is passed through Decimal first, so " 18" from the size list reaches
            ' Get_Wall_Thickness as "18"; the type is passed as its 1-based code.
            temp_double = temp_double - Get_Wall_Thickness(CStr(CType(Psize.Text.Trim, Decimal)), PTYPE.SelectedIndex + 1) / sub_units
        End If
        Bos1.Text = CStr(temp_double)
    End Sub
    ''' <summary>
    ''' Blocks leaving Psize while it is blank, so a record cannot move on without a size.
    ''' </summary>
    Private Sub Psize_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Psize.Validating
        If Psize.Text.Trim = "" Then

            MyResult = MessageBox.Show("Pipe size is required", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Psize.Focus()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' The same bottom elevation calculation for structure 2, written into Bos2.
    ''' </summary>
    Private Sub Fos2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Fos2.Validating
        Dim tempd As Double = 0, psizeno As Integer
        If PTYPE.SelectedIndex = 5 Then Exit Sub
        If Fos2.Text.Trim = "" Then
            MyResult = MessageBox.Show("Flow line of Structure 2 is required", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
            Fos2.Focus()
            Exit Sub
        End If
        If Psize.Text.Trim = "" Then

            MyResult = MessageBox.Show("Pipe size is required", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Psize.Focus()
            Exit Sub
        End If
        If PTYPE.SelectedIndex = 2 Then
            Ptindex = 2
        Else
            Ptindex = 1
        End If
        tempd = CType(CType(Fos2.Text.Trim, Decimal), Single) - Lift_Value
        psizeno = Verify_Psize()
        If psizeno = 0 Then
            MyResult = MessageBox.Show("Pipe size is invalid - check pipe size", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Psize.Focus()
            Exit Sub
        ElseIf psizeno > 0 Then
            tempd = tempd - Get_Wall_Thickness(CStr(CType(Psize.Text.Trim, Decimal)), PTYPE.SelectedIndex + 1) / sub_units
        End If
        Bos2.Text = CStr(tempd)
    End Sub
    ''' <summary>
    ''' Skips the record being edited so it cannot match itself. The other records are compared as
    ''' writescreen last saved them, and in each record Str_no_1 is checked before Str_no_2.
    ''' </summary>
    Private Sub s2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles s2.Leave
        Dim i As Integer
        If s2.Text.Trim = "" Then Exit Sub
        For i = 1 To Max_Drainage_Recs
            If i = Drainage_Rec_Pos Then Continue For
            ' Matches the first other record holding this structure number at either end; its
            ' elevations fill structure 2 here.
            If s2.Text.Trim = Drainage_Recs(i).Str_no_1.Trim Then
                Tos2.Text = Drainage_Recs(i).Top_of_str_1.Trim
                Fos2.Text = Drainage_Recs(i).Fl_of_str_1.Trim
                Bos2.Text = Drainage_Recs(i).BOTTOM_of_str_1.Trim
                Exit Sub
            ElseIf s2.Text.Trim = Drainage_Recs(i).Str_no_2.Trim Then
                Tos2.Text = Drainage_Recs(i).Top_of_str_2.Trim
                Fos2.Text = Drainage_Recs(i).Fl_of_str_2.Trim
                Bos2.Text = Drainage_Recs(i).BOTTOM_of_str_2.Trim
                Exit Sub
            End If
        Next i

    End Sub
    Private Sub s1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles s1.Leave
        Dim i As Integer
        If s1.Text.Trim = "" Then Exit Sub
        For i = 1 To Max_Drainage_Recs
            If i = Drainage_Rec_Pos Then Continue For
            ' The same lookup for structure 1; a blank s1 looks up nothing.
            If s1.Text.Trim = Drainage_Recs(i).Str_no_1.Trim Then
                Tos1.Text = Drainage_Recs(i).Top_of_str_1.Trim
                Fos1.Text = Drainage_Recs(i).Fl_of_str_1.Trim
                Bos1.Text = Drainage_Recs(i).BOTTOM_of_str_1.Trim
                Exit Sub
            ElseIf s1.Text.Trim = Drainage_Recs(i).Str_no_2.Trim Then
                Tos1.Text = Drainage_Recs(i).Top_of_str_2.Trim
                Fos1.Text = Drainage_Recs(i).Fl_of_str_2.Trim
                Bos1.Text = Drainage_Recs(i).BOTTOM_of_str_2.Trim
                Exit Sub
            End If
        Next i


    End Sub

    ''' <summary>
    ''' Opens the help file at a fixed topic id rather than at Help_TopicId, with Dum1 as the parent
    ''' control.
    ''' </summary>
    Private Sub Mnu_Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Mnu_Help.Click
        Help.ShowHelp(Dum1, HelpFile, HelpNavigator.TopicId, "112")
    End Sub
End Class
