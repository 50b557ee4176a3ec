' Holds the shared in-memory drainage records, embankment records and embankment line cards, and
' moves them to and from two text layouts: fixed columns, and a pipe-delimited form that starts
' with a marker line. ReadFile_Delim looks at the first line and either parses delimited lines
' itself or passes the file to ReadFile_Old. Both readers clear the arrays with INIT_arrays, reset
' the counters, and dispatch each line on its uppercased first character to a Read_* routine.
' Those routines parse the shared Rec field and write into the arrays at the current counter. The
' writers walk the arrays in the same D, E, L order and use Format_Number to keep fields aligned
' or separated. Pipe tables are filled by Eng_Pipe_Size or Met_Pipe_Size, and one of them must run
' before Get_Wall_Thickness.
Option Strict Off
Option Explicit On

Module DENSITY
	
	''' <summary>
	''' Declared WithEvents so its print events can be handled with a Handles clause; the instance
	''' is created when the module is first initialised.
	''' </summary>
	Public WithEvents PrtPlotDoc As New System.Drawing.Printing.PrintDocument
	
	Public Last_Path As String
	
	''' <summary>
	''' Current input line, shared by the readers and parsers: ReadFile_Old and ReadFile_Delim
	''' assign it, and every Read_* routine parses whatever it holds, so those routines must run
	''' right after Rec is set.
	''' </summary>
	Public Rec As String
	''' <summary>
	''' Output buffer for embankment and line records in both writers; it keeps the last line built
	''' after a write finishes.
	''' </summary>
	Public inputline As String
	Public Selected_Input_File As String
	Public pagenum As Short
	Public cancel_build As Short
	Public HelpFile As String
	
	Public Const Overview As Short = 1
	
	Public InputList_Cancel As Boolean
	Public File_Saved As Boolean
	Public File_Selected As Boolean
	Public Plot_Select_Title As String
	Public Help_TopicId As String
	Public InputList_Title As String
    ''' <summary>
    ''' Upper bounds for the record arrays. VB arrays run from 0 to the bound, and every loop here
    ''' starts at 1, so index 0 is never filled or cleared by these loops.
    ''' </summary>
    Public Const Max_Drainage_Recs As Integer = 250
    Public Const Max_Embankment_Recs As Integer = 50
    Public Const Max_Embankment_Lines_Recs As Integer = 250

	''' <summary>
	''' Entry type for IPF_Files and Selected_Plot_Files, both sized by Max_Drainage_Recs.
	''' </summary>
	Structure IPFfiles_record
		Dim IPF_Selected As Boolean
		Dim IPF_Fname As String
		Dim IPF_Desc As String
		Dim IPF_Pgnum As Integer
		Dim IPF_Rec As Integer
		Dim IPF_Line As Integer
	End Structure
	
	''' <summary>
	''' Unit flag. The drainage writers compare it with "M" to choose three decimals instead of two,
	''' and WriteFile_DeLim copies it into the header line.
	''' </summary>
	Public eng_or_met As String
	
	Public File_Mask As String
	
	Public Lift_Value As Single
	
	''' <summary>
	''' Number of searchable rows in the pipe tables, set by Eng_Pipe_Size or Met_Pipe_Size.
	''' Get_Wall_Thickness uses Pipe_Count_Rcp as the loop bound for column 1 and Pipe_Count_Ecp for
	''' column 2.
	''' </summary>
	Public Pipe_Count_Rcp As Short
	Public Pipe_Count_Cmp As Short
	Public Pipe_Count_Ecp As Short
	Public sub_units As Short
	''' <summary>
	''' Both pipe tables are ReDimmed by whichever loader runs, so these declared sizes only hold
	''' until then. Row 0 and column 0 are never assigned.
	''' </summary>
	Public pipe_diameter(20, 2) As Short
	Public pipe_wall_thickness(20, 2) As Double
	Public pipe_type(6) As String

    ''' <summary>
    ''' One drainage record. Every field stays as the trimmed text from the file; numbers are
    ''' converted only when formatted for output or by callers.
    ''' </summary>
    Structure density_record
        Dim Rectype As String
        Dim Proj1 As String
        Dim Proj2 As String
        Dim Str_no_1 As String
        Dim Top_of_str_1 As String
        Dim Fl_of_str_1 As String
        Dim BOTTOM_of_str_1 As String
        Dim Str_no_2 As String
        Dim Top_of_str_2 As String
        Dim Fl_of_str_2 As String
        Dim BOTTOM_of_str_2 As String
        Dim Length_str As String
        Dim Pipe_size As String
        Dim Pipe_type As String
        Dim Remarks As String
    End Structure

    ''' <summary>
    ''' One line card with up to six points, each stored as station, plus and elevation text.
    ''' Recline keeps two cards per line number, indexed by card number 1 or 2.
    ''' </summary>
    Structure embank_line_record
        Dim Rectype As String
        Dim Card_no As Short
        Dim P1_sta As String
        Dim P1_plus As String
        Dim P1_elevation As String
        Dim P2_sta As String
        Dim P2_plus As String
        Dim P2_elevation As String
        Dim P3_sta As String
        Dim P3_plus As String
        Dim P3_elevation As String
        Dim P4_sta As String
        Dim P4_plus As String
        Dim P4_elevation As String
        Dim P5_sta As String
        Dim P5_PLUS As String
        Dim P5_elevation As String
        Dim P6_sta As String
        Dim P6_PLUS As String
        Dim P6_elevation As String
    End Structure

    ''' <summary>
    ''' Embankment header record. In the delimited layout each pad label and thickness pair is
    ''' written as one "label;thickness" field.
    ''' </summary>
    Structure embank_record
        Dim Rectype As String
        Dim Proj1 As String
        Dim Proj2 As String
        Dim Basethk As String
        Dim SUBGthk As String
        Dim Location As String
        Dim Inc As String
        Dim Surfthk As String
        Dim Pad1lbl As String
        Dim Pad1thk As String
        Dim Pad2lbl As String
        Dim Pad2thk As String
        Dim Pad3lbl As String
        Dim Pad3thk As String
        Dim Pad4lbl As String
        Dim Pad4thk As String
        Dim Undercut As String
    End Structure

    ''' <summary>
    ''' Filled from index 1 upward through Drainage_Rec_Pos. Both writers treat the first entry with
    ''' a blank Proj1 as the end of the list.
    ''' </summary>
    Public Drainage_Recs(Max_Drainage_Recs) As density_record
    ''' <summary>
    ''' All-blank drainage record, reset by INIT_arrays.
    ''' </summary>
    Public Drainage_Rec_Blank As density_record
    Public Drainage_Rec_Pos As Short

    ''' <summary>
    ''' Embankment records indexed by Rec002_count; each one owns the slice Recline(index, *, *).
    ''' </summary>
    Public REC002(Max_Embankment_Recs) As embank_record
    ''' <summary>
    ''' All-blank embankment record, reset by INIT_arrays.
    ''' </summary>
    Public REC002a As embank_record

    ''' <summary>
    ''' Indexed by (embankment, line number, card number). With bounds 50, 250 and 2, this array
    ''' holds 51 × 251 × 3 = 38,403 structures.
    ''' </summary>
    Public Recline(Max_Embankment_Recs, Max_Embankment_Lines_Recs, 2) As embank_line_record
    ''' <summary>
    ''' Only element (1,1,1) is assigned, by INIT_arrays.
    ''' </summary>
    Public Reclinea(1, 1, 1) As embank_line_record

    ''' <summary>
    ''' Rec002_count is the number of embankment records read so far. Recline_count is the line
    ''' number inside the current embankment; it returns to 0 on every E record and advances only on
    ''' card 1.
    ''' </summary>
    Public Rec002_count As Short
    Public Recline_count As Short

    ''' <summary>
    ''' Side output of Get_Wall_Thickness: the table column it last searched, 1 or 2. It is left
    ''' unchanged when PTid is rejected.
    ''' </summary>
    Public Ptindex As Short
    ''' <summary>
    ''' Uppercased first character of the current line, used by both readers to choose a parser.
    ''' </summary>
    Public Rectype As String

    Public IPF_Files(Max_Drainage_Recs) As IPFfiles_record
    Public IPF_Fname As String
    Public Selected_Plot_Files(Max_Drainage_Recs) As IPFfiles_record

    Public Soft_ver As String

    Public TmpPath As String

	''' <summary>
	''' Centres the form on the primary screen only. The division yields a Double, which Option
	''' Strict Off rounds into the Integer Top and Left; for example a 1080-high screen and a
	''' 401-high form give 339.5, which becomes 340.
	''' </summary>
	Public Sub centerform(ByRef frm As System.Windows.Forms.Form)

        frm.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - frm.Height) / 2
        frm.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - frm.Width) / 2
	End Sub
	
	''' <summary>
	''' Loads the table used for the non-"M" setting. Column 1 has 21 diameters, but Pipe_Count_Rcp
	''' is 18, so rows 19 to 21 of column 1 (thickness 0) are never searched. Column 2 has 20 rows,
	''' matching Pipe_Count_Ecp.
	''' </summary>
	Public Sub Eng_Pipe_Size()
        ' ReDim without Preserve discards values from an earlier Met_Pipe_Size call, so switching
        ' units reloads the whole table; any cell not assigned below stays 0.
        ReDim pipe_diameter(21, 2)
        ReDim pipe_wall_thickness(21, 2)

        Pipe_Count_Rcp = 18
        Pipe_Count_Cmp = 21
        Pipe_Count_Ecp = 20
        pipe_diameter(1, 1) = 12 : pipe_diameter(1, 2) = 12
        pipe_diameter(2, 1) = 15 : pipe_diameter(2, 2) = 14
        pipe_diameter(3, 1) = 18 : pipe_diameter(3, 2) = 19
        pipe_diameter(4, 1) = 24 : pipe_diameter(4, 2) = 24
        pipe_diameter(5, 1) = 30 : pipe_diameter(5, 2) = 29
        pipe_diameter(6, 1) = 36 : pipe_diameter(6, 2) = 34
        pipe_diameter(7, 1) = 42 : pipe_diameter(7, 2) = 38
        pipe_diameter(8, 1) = 48 : pipe_diameter(8, 2) = 43
        pipe_diameter(9, 1) = 54 : pipe_diameter(9, 2) = 48
        pipe_diameter(10, 1) = 60 : pipe_diameter(10, 2) = 53
        pipe_diameter(11, 1) = 66 : pipe_diameter(11, 2) = 58
        pipe_diameter(12, 1) = 72 : pipe_diameter(12, 2) = 63
        pipe_diameter(13, 1) = 78 : pipe_diameter(13, 2) = 68
        pipe_diameter(14, 1) = 84 : pipe_diameter(14, 2) = 72
        pipe_diameter(15, 1) = 90 : pipe_diameter(15, 2) = 77
        pipe_diameter(16, 1) = 96 : pipe_diameter(16, 2) = 82
        pipe_diameter(17, 1) = 102 : pipe_diameter(17, 2) = 87
        pipe_diameter(18, 1) = 108 : pipe_diameter(18, 2) = 92
        pipe_diameter(19, 1) = 114 : pipe_diameter(19, 2) = 97
        pipe_diameter(20, 1) = 120 : pipe_diameter(20, 2) = 116
        pipe_diameter(21, 1) = 132

        'wall thickness
        pipe_wall_thickness(1, 1) = 2.0 : pipe_wall_thickness(1, 2) = 2.5
        pipe_wall_thickness(2, 1) = 2.25 : pipe_wall_thickness(2, 2) = 2.75
        pipe_wall_thickness(3, 1) = 2.5 : pipe_wall_thickness(3, 2) = 3.25
        pipe_wall_thickness(4, 1) = 3.0 : pipe_wall_thickness(4, 2) = 3.75
        pipe_wall_thickness(5, 1) = 3.5 : pipe_wall_thickness(5, 2) = 4.5
        pipe_wall_thickness(6, 1) = 4.0 : pipe_wall_thickness(6, 2) = 5.0
        pipe_wall_thickness(7, 1) = 4.5 : pipe_wall_thickness(7, 2) = 5.5
        pipe_wall_thickness(8, 1) = 5.0 : pipe_wall_thickness(8, 2) = 6.0
        pipe_wall_thickness(9, 1) = 5.5 : pipe_wall_thickness(9, 2) = 6.5
        pipe_wall_thickness(10, 1) = 6.0 : pipe_wall_thickness(10, 2) = 7.0
        pipe_wall_thickness(11, 1) = 6.5 : pipe_wall_thickness(11, 2) = 7.5
        pipe_wall_thickness(12, 1) = 7.0 : pipe_wall_thickness(12, 2) = 8.0
        pipe_wall_thickness(13, 1) = 7.5 : pipe_wall_thickness(13, 2) = 8.5
        pipe_wall_thickness(14, 1) = 8.0 : pipe_wall_thickness(14, 2) = 9.0
        pipe_wall_thickness(15, 1) = 8.5 : pipe_wall_thickness(15, 2) = 9.5
        pipe_wall_thickness(16, 1) = 9.0 : pipe_wall_thickness(16, 2) = 10.0
        pipe_wall_thickness(17, 1) = 9.5 : pipe_wall_thickness(17, 2) = 10.5
        pipe_wall_thickness(18, 1) = 10.0 : pipe_wall_thickness(18, 2) = 11.0
        pipe_wall_thickness(19, 1) = 0 : pipe_wall_thickness(19, 2) = 11.5
        pipe_wall_thickness(20, 1) = 0 : pipe_wall_thickness(20, 2) = 12.0
        pipe_wall_thickness(21, 1) = 0

    End Sub
    ''' <summary>
    ''' Returns the thickness in the row whose diameter equals pipe_size. Column 2 is searched when
    ''' PTid is 3 and column 1 when PTid is 1; any other PTid returns 0. For example, after
    ''' Eng_Pipe_Size, ("24", 1) matches row 4 and returns 3.0, while ("25", 1) matches nothing and
    ''' returns 0. A blank or non-numeric pipe_size throws FormatException from Convert.ToDecimal.
    ''' </summary>
    Public Function Get_Wall_Thickness(ByVal pipe_size As String, ByVal PTid As Short) As Double
        Get_Wall_Thickness = 0.0
        If PTid <> 1 And PTid <> 3 Then Exit Function
        Dim i As Short
        Dim io As Short
        If PTid = 3 Then
            Ptindex = 2
            io = Pipe_Count_Ecp
        Else
            Ptindex = 1
            io = Pipe_Count_Rcp
        End If
        For i = 1 To io
            ' The text is parsed as Decimal on each pass, so "24.0" still equals the stored 24.
            If pipe_diameter(i, Ptindex) = Convert.ToDecimal(pipe_size) Then
                Get_Wall_Thickness = pipe_wall_thickness(i, Ptindex)
                Exit For
            Else
                ' A miss on the last searched row leaves 0. A match exits the loop before this
                ' branch can overwrite the result.
                Get_Wall_Thickness = 0.0
            End If
        Next
    End Function
    ''' <summary>
    ''' Blanks every record slot from index 1 up. This lets the writers' blank-Proj1 checks find the
    ''' end of the data, and stops records from a previously read file from surviving a new read.
    ''' The nested loop clears 50 × 250 × 2 = 25,000 line cards on every call. Index 0 slots are not
    ''' touched.
    ''' </summary>
    Public Sub INIT_arrays()
		
		Dim I As Short
		Dim J As Short
		Dim Z As Short
		
		
		'       INITIALIZE DRAINAGE RECORDS
        For I = 1 To Max_Drainage_Recs '250
            Drainage_Recs(I).Rectype = ""
            Drainage_Recs(I).Proj1 = ""
            Drainage_Recs(I).Proj2 = ""
            Drainage_Recs(I).Str_no_1 = ""
            Drainage_Recs(I).Top_of_str_1 = ""
            Drainage_Recs(I).Fl_of_str_1 = ""
            Drainage_Recs(I).BOTTOM_of_str_1 = ""
            Drainage_Recs(I).Str_no_2 = ""
            Drainage_Recs(I).Top_of_str_2 = ""
            Drainage_Recs(I).Fl_of_str_2 = ""
            Drainage_Recs(I).BOTTOM_of_str_2 = ""
            Drainage_Recs(I).Length_str = ""
            Drainage_Recs(I).Pipe_size = ""
            Drainage_Recs(I).Pipe_type = ""
            Drainage_Recs(I).Remarks = ""
        Next I

        I = 1
        Drainage_Rec_Blank.Rectype = ""
        Drainage_Rec_Blank.Proj1 = ""
        Drainage_Rec_Blank.Proj2 = ""
        Drainage_Rec_Blank.Str_no_1 = ""
        Drainage_Rec_Blank.Top_of_str_1 = ""
        Drainage_Rec_Blank.Fl_of_str_1 = ""
        Drainage_Rec_Blank.BOTTOM_of_str_1 = ""
        Drainage_Rec_Blank.Str_no_2 = ""
        Drainage_Rec_Blank.Top_of_str_2 = ""
        Drainage_Rec_Blank.Fl_of_str_2 = ""
        Drainage_Rec_Blank.BOTTOM_of_str_2 = ""
        Drainage_Rec_Blank.Length_str = ""
        Drainage_Rec_Blank.Pipe_size = ""
        Drainage_Rec_Blank.Pipe_type = ""
        Drainage_Rec_Blank.Remarks = ""
		
		'       INITIALIZE EMBANKMENT RECORDS
		For I = 1 To Max_Embankment_Recs
			REC002(I).Rectype = ""
			REC002(I).Proj1 = ""
			REC002(I).Proj2 = ""
			REC002(I).Basethk = ""
			REC002(I).SUBGthk = ""
			REC002(I).Location = ""
			REC002(I).Inc = ""
			REC002(I).Surfthk = ""
			REC002(I).Pad1lbl = ""
			REC002(I).Pad1thk = ""
			REC002(I).Pad2lbl = ""
			REC002(I).Pad2thk = ""
			REC002(I).Pad3lbl = ""
			REC002(I).Pad3thk = ""
			REC002(I).Pad4lbl = ""
			REC002(I).Pad4thk = ""
			REC002(I).Undercut = ""
			
			'       INITIALIZE EMBANKMENT LINE RECORDS
			For J = 1 To Max_Embankment_Lines_Recs
				For Z = 1 To 2
					Recline(I, J, Z).Rectype = ""
					Recline(I, J, Z).Card_no = 0
					Recline(I, J, Z).P1_sta = ""
					Recline(I, J, Z).P1_plus = ""
					Recline(I, J, Z).P1_elevation = ""
					Recline(I, J, Z).P2_sta = ""
					Recline(I, J, Z).P2_plus = ""
					Recline(I, J, Z).P2_elevation = ""
					Recline(I, J, Z).P3_sta = ""
					Recline(I, J, Z).P3_plus = ""
					Recline(I, J, Z).P3_elevation = ""
					Recline(I, J, Z).P4_sta = ""
					Recline(I, J, Z).P4_plus = ""
					Recline(I, J, Z).P4_elevation = ""
					Recline(I, J, Z).P5_sta = ""
					Recline(I, J, Z).P5_PLUS = ""
					Recline(I, J, Z).P5_elevation = ""
					Recline(I, J, Z).P6_sta = ""
					Recline(I, J, Z).P6_PLUS = ""
					Recline(I, J, Z).P6_elevation = ""
				Next Z
			Next J
		Next I
		
		' Blank embankment template, reset after the loops.
		REC002a.Rectype = ""
		REC002a.Proj1 = ""
		REC002a.Proj2 = ""
		REC002a.Basethk = ""
		REC002a.SUBGthk = ""
		REC002a.Location = ""
		REC002a.Inc = ""
		REC002a.Surfthk = ""
		REC002a.Pad1lbl = ""
		REC002a.Pad1thk = ""
		REC002a.Pad2lbl = ""
		REC002a.Pad2thk = ""
		REC002a.Pad3lbl = ""
		REC002a.Pad3thk = ""
		REC002a.Pad4lbl = ""
		REC002a.Pad4thk = ""
		REC002a.Undercut = ""
		' The empty line that deletions copy in, with blank fields.
		Reclinea(1, 1, 1) = Recline(1, 1, 1)
		
	End Sub
	
	''' <summary>
	''' Parses both strings as Decimal, treats blank or whitespace as 0, and returns the larger as a
	''' Double. For example, ("12.5", "") gives 12.5, but ("-3", "") gives 0, because the blank
	''' counts as zero. Equal values return the second.
	''' </summary>
	Public Function MaxVal(ByRef elem1 As String, ByRef elem2 As String) As Double
		
		Dim ret_value As Double
		Dim S1 As Double
		Dim S2 As Double
		
		If elem1.Trim = "" Then
			S1 = 0
		Else
			' Decimal parsing uses the current culture with number style rules: thousands
			' separators and a trailing sign are accepted ("1,200" gives 1200, "5-" gives -5),
			' while exponent text such as "1E3" throws FormatException.
			S1 = Convert.ToDouble(Convert.ToDecimal(elem1))
		End If
		
		If elem2.Trim = "" Then
			S2 = 0
		Else
			S2 = Convert.ToDouble(Convert.ToDecimal(elem2))
		End If
		
		If S1 > S2 Then
			ret_value = S1
		Else
			ret_value = S2
		End If
		MaxVal = ret_value
	End Function
	
	''' <summary>
	''' Same layout as Eng_Pipe_Size, but with 38 rows. Column 1 has 20 filled rows and column 2 has
	''' 38, matching Pipe_Count_Rcp and Pipe_Count_Ecp. Diameters rise row by row in both columns,
	''' but wall thickness does not; column 2 drops from 82 at row 4 to 69 at row 5. So only an
	''' exact diameter match, as Get_Wall_Thickness does, gives a meaningful value.
	''' </summary>
	Public Sub Met_Pipe_Size()
        ReDim pipe_diameter(38, 2)
        ReDim pipe_wall_thickness(38, 2)

        Pipe_Count_Rcp = 20
        Pipe_Count_Cmp = 20
        Pipe_Count_Ecp = 38

        pipe_diameter(1, 1) = 300 : pipe_diameter(1, 2) = 300
        pipe_diameter(2, 1) = 375 : pipe_diameter(2, 2) = 365
        pipe_diameter(3, 1) = 450 : pipe_diameter(3, 2) = 450
        pipe_diameter(4, 1) = 600 : pipe_diameter(4, 2) = 490
        pipe_diameter(5, 1) = 750 : pipe_diameter(5, 2) = 575
        pipe_diameter(6, 1) = 900 : pipe_diameter(6, 2) = 610
        pipe_diameter(7, 1) = 1050 : pipe_diameter(7, 2) = 730
        pipe_diameter(8, 1) = 1200 : pipe_diameter(8, 2) = 770
        pipe_diameter(9, 1) = 1350 : pipe_diameter(9, 2) = 855
        pipe_diameter(10, 1) = 1500 : pipe_diameter(10, 2) = 960
        pipe_diameter(11, 1) = 1650 : pipe_diameter(11, 2) = 975
        pipe_diameter(12, 1) = 1800 : pipe_diameter(12, 2) = 1095
        pipe_diameter(13, 1) = 1950 : pipe_diameter(13, 2) = 1150
        pipe_diameter(14, 1) = 2100 : pipe_diameter(14, 2) = 1220
        pipe_diameter(15, 1) = 2250 : pipe_diameter(15, 2) = 1340
        pipe_diameter(16, 1) = 2400 : pipe_diameter(16, 2) = 1345
        pipe_diameter(17, 1) = 2550 : pipe_diameter(17, 2) = 1465
        pipe_diameter(18, 1) = 2700 : pipe_diameter(18, 2) = 1535
        pipe_diameter(19, 1) = 2850 : pipe_diameter(19, 2) = 1585
        pipe_diameter(20, 1) = 3000 : pipe_diameter(20, 2) = 1705
        ' Rows 21 to 38 are filled only in column 2; column 1 keeps the 0 left by the ReDim there.
        pipe_diameter(21, 2) = 1730
        pipe_diameter(22, 2) = 1830
        pipe_diameter(23, 2) = 1920
        pipe_diameter(24, 2) = 1950
        pipe_diameter(25, 2) = 2075
        pipe_diameter(26, 2) = 2110
        pipe_diameter(27, 2) = 2195
        pipe_diameter(28, 2) = 2305
        pipe_diameter(29, 2) = 2315
        pipe_diameter(30, 2) = 2440
        pipe_diameter(31, 2) = 2495
        pipe_diameter(32, 2) = 2690
        pipe_diameter(33, 2) = 2880
        pipe_diameter(34, 2) = 3070
        pipe_diameter(35, 2) = 3265
        pipe_diameter(36, 2) = 3455
        pipe_diameter(37, 2) = 3648
        pipe_diameter(38, 2) = 3840

        'wall thickness
        pipe_wall_thickness(1, 1) = 50 : pipe_wall_thickness(1, 2) = 63
        pipe_wall_thickness(2, 1) = 57 : pipe_wall_thickness(2, 2) = 69
        pipe_wall_thickness(3, 1) = 63 : pipe_wall_thickness(3, 2) = 63
        pipe_wall_thickness(4, 1) = 75 : pipe_wall_thickness(4, 2) = 82
        pipe_wall_thickness(5, 1) = 88 : pipe_wall_thickness(5, 2) = 69
        pipe_wall_thickness(6, 1) = 100 : pipe_wall_thickness(6, 2) = 94
        pipe_wall_thickness(7, 1) = 113 : pipe_wall_thickness(7, 2) = 113
        pipe_wall_thickness(8, 1) = 125 : pipe_wall_thickness(8, 2) = 82
        pipe_wall_thickness(9, 1) = 138 : pipe_wall_thickness(9, 2) = 125
        pipe_wall_thickness(10, 1) = 150 : pipe_wall_thickness(10, 2) = 94
        pipe_wall_thickness(11, 1) = 163 : pipe_wall_thickness(11, 2) = 138
        pipe_wall_thickness(12, 1) = 175 : pipe_wall_thickness(12, 2) = 150
        pipe_wall_thickness(13, 1) = 190 : pipe_wall_thickness(13, 2) = 113
        pipe_wall_thickness(14, 1) = 203 : pipe_wall_thickness(14, 2) = 163
        pipe_wall_thickness(15, 1) = 215 : pipe_wall_thickness(15, 2) = 175
        pipe_wall_thickness(16, 1) = 228 : pipe_wall_thickness(16, 2) = 125
        pipe_wall_thickness(17, 1) = 241 : pipe_wall_thickness(17, 2) = 190
        pipe_wall_thickness(18, 1) = 254 : pipe_wall_thickness(18, 2) = 138
        pipe_wall_thickness(19, 1) = 241 : pipe_wall_thickness(19, 2) = 203
        pipe_wall_thickness(20, 1) = 254 : pipe_wall_thickness(20, 2) = 205
        pipe_wall_thickness(21, 2) = 150
        pipe_wall_thickness(22, 2) = 228
        pipe_wall_thickness(23, 2) = 163
        pipe_wall_thickness(24, 2) = 241
        pipe_wall_thickness(25, 2) = 254
        pipe_wall_thickness(26, 2) = 175
        pipe_wall_thickness(27, 2) = 266
        pipe_wall_thickness(28, 2) = 190
        pipe_wall_thickness(29, 2) = 279
        pipe_wall_thickness(30, 2) = 292
        pipe_wall_thickness(31, 2) = 203
        pipe_wall_thickness(32, 2) = 215
        pipe_wall_thickness(33, 2) = 228
        pipe_wall_thickness(34, 2) = 241
        pipe_wall_thickness(35, 2) = 254
        pipe_wall_thickness(36, 2) = 266
        pipe_wall_thickness(37, 2) = 279
        pipe_wall_thickness(38, 2) = 292
	End Sub
	
	''' <summary>
	''' Mirror of MaxVal that returns the smaller value, with blank text counting as 0. So ("", "7")
	''' gives 0, not 7, and equal values return the second.
	''' </summary>
	Public Function MinVal(ByRef elem1 As String, ByRef elem2 As String) As Double
		
		Dim ret_value As Double
		Dim S1 As Double
		Dim S2 As Double
		
		If elem1.Trim = "" Then
			S1 = 0
		Else
			S1 = Convert.ToDouble(Convert.ToDecimal(elem1))
		End If
		
		If elem2.Trim = "" Then
			S2 = 0
		Else
			S2 = Convert.ToDouble(Convert.ToDecimal(elem2))
		End If
		
		If S1 < S2 Then
			ret_value = S1
		Else
			ret_value = S2
		End If
		MinVal = ret_value
	End Function
	
	''' <summary>
	''' Cuts fixed columns out of Rec into Drainage_Recs(rcount). Substring(start, end - start)
	''' takes the zero-based start up to but not including end, so (13, 17 - 13) is indexes 13 to
	''' 16. Rec must be at least 120 characters long, which the padding in ReadFile_Old provides.
	''' Index 1 and index 79 are not read, and Proj2 stays blank.
	''' </summary>
	Public Sub Read_Drainage_Old(ByRef rcount As Short)
        Drainage_Recs(rcount).Proj1 = Rec.Substring(2, 13 - 2).Trim           'SUBSTR$(REC,03,11)
        Drainage_Recs(rcount).Str_no_1 = Rec.Substring(13, 17 - 13).Trim      '  SUBSTR$(REC,14,17)
        Drainage_Recs(rcount).Top_of_str_1 = Rec.Substring(17, 24 - 17).Trim   '  SUBSTR$(REC,18,24)
        Drainage_Recs(rcount).Fl_of_str_1 = Rec.Substring(24, 31 - 24).Trim  ' SUBSTR$(REC,25,31)
        Drainage_Recs(rcount).BOTTOM_of_str_1 = Rec.Substring(31, 38 - 31).Trim  ' SUBSTR$(REC,32,38)
        Drainage_Recs(rcount).Str_no_2 = Rec.Substring(38, 43 - 38).Trim       'SUBSTR$(REC,39,43)
        Drainage_Recs(rcount).Top_of_str_2 = Rec.Substring(43, 50 - 43).Trim  'SUBSTR$(REC,45,51)
        Drainage_Recs(rcount).Fl_of_str_2 = Rec.Substring(50, 57 - 50).Trim       'SUBSTR$(REC,52,58)
        Drainage_Recs(rcount).BOTTOM_of_str_2 = Rec.Substring(57, 64 - 57).Trim    ' SUBSTR$(REC,59,65)
        Drainage_Recs(rcount).Length_str = Rec.Substring(64, 72 - 64).Trim     'SUBSTR$(REC,67,72)
        Drainage_Recs(rcount).Pipe_size = Rec.Substring(72, 77 - 72).Trim  '  SUBSTR$(REC,73,77)
        Drainage_Recs(rcount).Pipe_type = Rec.Substring(77, 79 - 77).Trim   ' SUBSTR$(REC,78,79)
        Drainage_Recs(rcount).Remarks = Rec.Substring(80, 120 - 80).Trim  ' SUBSTR$(REC,81,120)
    End Sub

    ''' <summary>
    ''' Same column cutting for an embankment record. Single-character gaps at indexes 18, 24, 30,
    ''' 56, 58, 63, 69, 74, 80, 85, 91, 96 and 102 are not read. Undercut takes everything from
    ''' index 103 to the end of the padded line, so its Trim is what strips the padding.
    ''' </summary>
    Public Sub Read_Embank_Old(ByRef rcount As Short)
        REC002(rcount).Proj1 = Rec.Substring(2, 13 - 2).Trim '  SUBSTR$(REC,03,11)
        REC002(rcount).Surfthk = Rec.Substring(13, 18 - 13).Trim ' SUBSTR$(REC,14,18)
        REC002(rcount).Basethk = Rec.Substring(19, 24 - 19).Trim '  SUBSTR$(REC,20,24)
        REC002(rcount).SUBGthk = Rec.Substring(25, 30 - 25).Trim '  SUBSTR$(REC,26,30)
        REC002(rcount).Location = Rec.Substring(31, 56 - 31).Trim '  SUBSTR$(REC,32,56)
        REC002(rcount).Inc = Rec.Substring(57, 58 - 57).Trim '  SUBSTR$(REC,58,58)
        REC002(rcount).Pad1lbl = Rec.Substring(59, 63 - 59).Trim '  SUBSTR$(REC,60,63)
        REC002(rcount).Pad1thk = Rec.Substring(64, 69 - 64).Trim  ' SUBSTR$(REC,65,69)
        REC002(rcount).Pad2lbl = Rec.Substring(70, 74 - 70).Trim '  SUBSTR$(REC,71,74)
        REC002(rcount).Pad2thk = Rec.Substring(75, 80 - 75).Trim '  SUBSTR$(REC,76,80)
        REC002(rcount).Pad3lbl = Rec.Substring(81, 85 - 81).Trim '  SUBSTR$(REC,82,85)
        REC002(rcount).Pad3thk = Rec.Substring(86, 91 - 86).Trim  ' SUBSTR$(REC,87,91)
        REC002(rcount).Pad4lbl = Rec.Substring(92, 96 - 92).Trim ' SUBSTR$(REC,93,96)
        REC002(rcount).Pad4thk = Rec.Substring(97, 102 - 97).Trim ' SUBSTR$(REC,98,102)
        REC002(rcount).Undercut = Rec.Substring(103).Trim ' SUBSTR$(REC,104,approx.)
    End Sub

    ''' <summary>
    ''' Reads one line card. The card number is the single character at index 2, and card 1 advances
    ''' Recline_count, so a following card 2 lands on the same line number. The card number indexes
    ''' the third dimension, so 3 or more throws IndexOutOfRangeException, and a non-digit throws
    ''' FormatException. rcount is the latest embankment count, so an L line before any E line is
    ''' stored under embankment 0.
    ''' </summary>
    Public Sub Read_Line_Old(ByRef rcount As Short)
        Dim CarDnum As Integer
        CarDnum = Convert.ToInt32(Convert.ToDecimal(Rec.Substring(2, 2 - 1)))  '  SUBSTR$(REC,03,03))
        If CarDnum = 1 Then Recline_count += 1
        Recline(rcount, Recline_count, CarDnum).Card_no = CarDnum
        ' Each point spans 17 characters starting at index 4, 21, 38, 55, 72 and 89: a 4-character
        ' station, a gap, a 2-character plus, a gap, then an 8-character elevation. For example, "
        ' 12+50  101.250" from index 3 gives station "12", plus "50" and elevation "101.250"; the
        ' "+" at index 8 is skipped.
        Recline(rcount, Recline_count, CarDnum).P1_sta = Rec.Substring(4, 8 - 4).Trim  '  SUBSTR$(REC,06,09)
        Recline(rcount, Recline_count, CarDnum).P1_plus = Rec.Substring(9, 11 - 9).Trim '  SUBSTR$(REC,10,13)
        Recline(rcount, Recline_count, CarDnum).P1_elevation = Rec.Substring(12, 20 - 12).Trim '  SUBSTR$(REC,14,21)
        Recline(rcount, Recline_count, CarDnum).P2_sta = Rec.Substring(21, 25 - 21).Trim '  SUBSTR$(REC,23,26)
        Recline(rcount, Recline_count, CarDnum).P2_plus = Rec.Substring(26, 28 - 26).Trim '  SUBSTR$(REC,27,30)
        Recline(rcount, Recline_count, CarDnum).P2_elevation = Rec.Substring(29, 37 - 29).Trim '  SUBSTR$(REC,31,38)
        Recline(rcount, Recline_count, CarDnum).P3_sta = Rec.Substring(38, 42 - 38).Trim '  SUBSTR$(REC,40,43)
        Recline(rcount, Recline_count, CarDnum).P3_plus = Rec.Substring(43, 45 - 43).Trim ' SUBSTR$(REC,44,47)
        Recline(rcount, Recline_count, CarDnum).P3_elevation = Rec.Substring(46, 54 - 46).Trim '  SUBSTR$(REC,48,55)
        Recline(rcount, Recline_count, CarDnum).P4_sta = Rec.Substring(55, 59 - 55).Trim ' SUBSTR$(REC,57,60)
        Recline(rcount, Recline_count, CarDnum).P4_plus = Rec.Substring(60, 62 - 60).Trim ' SUBSTR$(REC,61,64)
        Recline(rcount, Recline_count, CarDnum).P4_elevation = Rec.Substring(63, 71 - 63).Trim  '  SUBSTR$(REC,65,72)
        Recline(rcount, Recline_count, CarDnum).P5_sta = Rec.Substring(72, 76 - 72).Trim '  SUBSTR$(REC,74,77)
        Recline(rcount, Recline_count, CarDnum).P5_PLUS = Rec.Substring(77, 79 - 77).Trim  '  SUBSTR$(REC,78,81)
        Recline(rcount, Recline_count, CarDnum).P5_elevation = Rec.Substring(80, 88 - 80).Trim  '  SUBSTR$(REC,82,89)
        Recline(rcount, Recline_count, CarDnum).P6_sta = Rec.Substring(89, 93 - 89).Trim '  SUBSTR$(REC,91,94)
        Recline(rcount, Recline_count, CarDnum).P6_PLUS = Rec.Substring(94, 96 - 94).Trim '  SUBSTR$(REC,95,98)
        Recline(rcount, Recline_count, CarDnum).P6_elevation = Rec.Substring(97, 105 - 97).Trim '  SUBSTR$(REC,99,106)
    End Sub

    ''' <summary>
    ''' Reads the fixed-column layout into freshly cleared arrays. A line whose uppercased first
    ''' character is not D, E or L, including a blank line, is ignored. There is no count check: a
    ''' 251st D line or a 51st E line indexes past the array bound and throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public Sub ReadFile_Old(ByVal FName As String)
		
		Dim FileNum As Integer
		
		'       INITIALIZE ARRAYS AND COUNTERS
		Call INIT_arrays()
		Drainage_Rec_Pos = 0
		Rec002_count = 0
		Recline_count = 0
		
		' FreeFile returns the next file number not in use by the VB file functions.
		FileNum = FreeFile
		
		FileOpen(FileNum, FName, OpenMode.Input)
		
		Do Until EOF(FileNum) = True
			Rec = LineInput(FileNum)
			' Padding to 250 keeps every Substring in the Read_*_Old routines inside the string
			' for short lines; a line already longer is left as it is.
			Rec = Rec.PadRight(250)
			Rectype = Rec.Substring(0, 1 - 0) ' SUBSTR$(REC,01,01))
			Rectype = Rectype.ToUpper()
			Select Case Rectype
				
				Case "D" 'DRAINAGE ROUTINE
					
					Drainage_Rec_Pos = Drainage_Rec_Pos + 1
					Call Read_Drainage_Old(Drainage_Rec_Pos)
					
				Case "E" 'EMBANKMENT
					
					Rec002_count = Rec002_count + 1
					Recline_count = 0
					Call Read_Embank_Old(Rec002_count)
					
				Case "L" 'LINE
					
					' L lines always attach to the most recent E line through Rec002_count.
					Call Read_Line_Old(Rec002_count)
					
			End Select
		Loop 
		
		FileClose(FileNum)
	End Sub
	
	''' <summary>
	''' Splits Rec on "|". Field 0 is the "D " type, and fields 1 to 13 map in order to the record,
	''' which is the order WriteFile_DeLim writes. A line with fewer than 14 fields throws
	''' IndexOutOfRangeException, and extra fields are ignored. A "|" inside the remark text cuts
	''' the remark at that point.
	''' </summary>
	Public Sub Read_Drainage_Delim(ByRef rcount As Short)
        Dim aryStr() As String

        aryStr = Rec.Split("|")
        Drainage_Recs(rcount).Proj1 = aryStr(1).Trim
        Drainage_Recs(rcount).Str_no_1 = aryStr(2).Trim
        Drainage_Recs(rcount).Top_of_str_1 = aryStr(3).Trim
        Drainage_Recs(rcount).Fl_of_str_1 = aryStr(4).Trim
        Drainage_Recs(rcount).BOTTOM_of_str_1 = aryStr(5).Trim
        Drainage_Recs(rcount).Str_no_2 = aryStr(6).Trim
        Drainage_Recs(rcount).Top_of_str_2 = aryStr(7).Trim
        Drainage_Recs(rcount).Fl_of_str_2 = aryStr(8).Trim
        Drainage_Recs(rcount).BOTTOM_of_str_2 = aryStr(9).Trim
        Drainage_Recs(rcount).Length_str = aryStr(10).Trim
        Drainage_Recs(rcount).Pipe_size = aryStr(11).Trim
        Drainage_Recs(rcount).Pipe_type = aryStr(12).Trim
        Drainage_Recs(rcount).Remarks = aryStr(13).Trim
    End Sub

    ''' <summary>
    ''' Fields 7 to 10 each hold a pad label and thickness joined by ";". A pad field without ";"
    ''' throws at aryStr2(1). Location and Inc come back trimmed, even though the writer puts a
    ''' space before them.
    ''' </summary>
    Public Sub Read_Embank_Delim(ByRef rcount As Short)
        Dim aryStr(), aryStr2() As String

        aryStr = Rec.Split("|")
        REC002(rcount).Proj1 = aryStr(1).Trim
        REC002(rcount).Surfthk = aryStr(2).Trim
        REC002(rcount).Basethk = aryStr(3).Trim
        REC002(rcount).SUBGthk = aryStr(4).Trim
        REC002(rcount).Location = aryStr(5).Trim
        REC002(rcount).Inc = aryStr(6).Trim
        aryStr2 = aryStr(7).Split(";")
        REC002(rcount).Pad1lbl = aryStr2(0).Trim
        REC002(rcount).Pad1thk = aryStr2(1).Trim
        aryStr2 = aryStr(8).Split(";")
        REC002(rcount).Pad2lbl = aryStr2(0).Trim
        REC002(rcount).Pad2thk = aryStr2(1).Trim
        aryStr2 = aryStr(9).Split(";")
        REC002(rcount).Pad3lbl = aryStr2(0).Trim
        REC002(rcount).Pad3thk = aryStr2(1).Trim
        aryStr2 = aryStr(10).Split(";")
        REC002(rcount).Pad4lbl = aryStr2(0).Trim
        REC002(rcount).Pad4thk = aryStr2(1).Trim
        REC002(rcount).Undercut = aryStr(11).Trim

    End Sub

    ''' <summary>
    ''' Field 1 is the card number, and fields 2 onward each hold one point as
    ''' "station+plus:elevation". WriteFile_DeLim ends every point with "|", so a card with n points
    ''' has an empty last field and rc = n + 2. The test rc - 1 &gt;= k therefore reads exactly
    ''' fields 2 to n + 1; for 3 points, rc is 5 and fields 2, 3 and 4 are read. A line without the
    ''' trailing "|" loses its last point.
    ''' </summary>
    Public Sub Read_Line_Delim(ByRef rcount As Short)
        Dim rc As Integer
        Dim cardnum As Integer
        Dim aryStr(), aryStr2() As String

        aryStr = Rec.Split("|")

        rc = aryStr.GetUpperBound(0)
        ' The field arrives as " 1"; Decimal parsing accepts the leading space.
        cardnum = Convert.ToInt32(Convert.ToDecimal(aryStr(1)))
        ' Same rule as Read_Line_Old: only card 1 opens a new line number.
        If cardnum = 1 Then Recline_count += 1

        Recline(rcount, Recline_count, cardnum).Card_no = cardnum
        If rc - 1 >= 2 Then
            aryStr2 = aryStr(2).Split(":")
            Call Station_Split(aryStr2(0).Trim, Recline(rcount, Recline_count, cardnum).P1_sta, Recline(rcount, Recline_count, cardnum).P1_plus)
            Recline(rcount, Recline_count, cardnum).P1_elevation = aryStr2(1).Trim
        End If
        If rc - 1 >= 3 Then
            aryStr2 = aryStr(3).Split(":")
            Call Station_Split(aryStr2(0).Trim, Recline(rcount, Recline_count, cardnum).P2_sta, Recline(rcount, Recline_count, cardnum).P2_plus)
            Recline(rcount, Recline_count, cardnum).P2_elevation = aryStr2(1).Trim
        End If

        If rc - 1 >= 4 Then
            aryStr2 = aryStr(4).Split(":")
            Call Station_Split(aryStr2(0).Trim, Recline(rcount, Recline_count, cardnum).P3_sta, Recline(rcount, Recline_count, cardnum).P3_plus)
            Recline(rcount, Recline_count, cardnum).P3_elevation = aryStr2(1).Trim
        End If

        If rc - 1 >= 5 Then
            aryStr2 = aryStr(5).Split(":")
            Call Station_Split(aryStr2(0).Trim, Recline(rcount, Recline_count, cardnum).P4_sta, Recline(rcount, Recline_count, cardnum).P4_plus)
            Recline(rcount, Recline_count, cardnum).P4_elevation = aryStr2(1).Trim
        End If

        If rc - 1 >= 6 Then
            aryStr2 = aryStr(6).Split(":")
            Call Station_Split(aryStr2(0).Trim, Recline(rcount, Recline_count, cardnum).P5_sta, Recline(rcount, Recline_count, cardnum).P5_PLUS)
            Recline(rcount, Recline_count, cardnum).P5_elevation = aryStr2(1).Trim
        End If
        If rc - 1 >= 7 Then
            aryStr2 = aryStr(7).Split(":")
            Call Station_Split(aryStr2(0).Trim, Recline(rcount, Recline_count, cardnum).P6_sta, Recline(rcount, Recline_count, cardnum).P6_PLUS)
            Recline(rcount, Recline_count, cardnum).P6_elevation = aryStr2(1).Trim
        End If

    End Sub

    ''' <summary>
    ''' Reads either layout into freshly cleared arrays. After the marker line, lines are not
    ''' padded, so the Read_*_Delim routines index split fields directly, and a line with too few
    ''' fields throws. Record dispatch and counters follow ReadFile_Old.
    ''' </summary>
    Public Sub ReadFile_Delim(ByVal FName As String)

        Dim FileNum As Integer

        '       INITIALIZE ARRAYS AND COUNTERS
        Call INIT_arrays()
        Drainage_Rec_Pos = 0
        Rec002_count = 0
        Recline_count = 0

        FileNum = FreeFile()

        FileOpen(FileNum, FName, OpenMode.Input)

        ' An empty file makes LineInput throw EndOfStreamException here, before either layout is
        ' tried.
        Rec = LineInput(FileNum)
        Rec = Rec.ToUpper
        ' Only a first line starting with "ZALRITO", in any case, marks the pipe-delimited format.
        ' Otherwise the file is closed and read again from the top as fixed-width, which runs
        ' INIT_arrays a second time. The unit letter written after the marker is not read back
        ' here.
        If Not Rec.StartsWith("ZALRITO") Then
            FileClose(FileNum)
            Call ReadFile_Old(FName)
        Else

            Do Until EOF(FileNum) = True

                Rec = LineInput(FileNum)
                ' A blank line reads as a blank type and is skipped.
                Rectype = Rec.PadRight(1).Substring(0, 1 - 0) ' SUBSTR$(REC,01,01))
                Rectype = Rectype.ToUpper()
                Select Case Rectype

                    Case "D" 'DRAINAGE ROUTINE

                        Drainage_Rec_Pos = Drainage_Rec_Pos + 1
                        Call Read_Drainage_Delim(Drainage_Rec_Pos)

                    Case "E" 'EMBANKMENT

                        Rec002_count = Rec002_count + 1
                        Recline_count = 0
                        Call Read_Embank_Delim(Rec002_count)

                    Case "L" 'LINE

                        Call Read_Line_Delim(Rec002_count)

                End Select
            Loop

            FileClose(FileNum)
        End If

    End Sub
	
	''' <summary>
	''' Writes one plot label line with each number to two decimals, then the length of pstring
	''' before trimming, then the trimmed text. For example, ("AB ", 1.5, 2, 0.1, 90) writes "SYMBOL
	''' |1.50|2.00|0.10|90.00|3|AB|"; the 3 counts the trailing space that the text loses. Numbers
	''' use the current culture's decimal separator. outputline is ByRef, so the caller gets back
	''' the written line.
	''' </summary>
	Public Sub Write_Label(ByRef pstring As String, ByRef X As Double, ByRef Y As Double, ByRef fsize As Double, ByRef ANGLE As Double, ByRef outputline As String, ByRef filenum As Integer)
		' "SYMBOL |X.XX|Y.YY|S.SS|A.AA|LL|TEXT    |
		outputline = "SYMBOL  |"
		outputline = outputline & (X).ToString("0.00|")
		outputline = outputline & (Y).ToString("0.00|")
		outputline = outputline & (fsize).ToString("0.00|")
		outputline = outputline & (ANGLE).ToString("0.00|")
		outputline = outputline & (pstring.Length()).ToString("0|")
		outputline = outputline & pstring.Trim & "|"
		
		PrintLine(filenum, outputline)
	End Sub
	
	''' <summary>
	''' Same line as Write_Label under the "SYMBOL2 " tag, which has the same 8-character width
	''' before the first "|".
	''' </summary>
	Public Sub Write_Label2(ByRef pstring As String, ByRef X As Double, ByRef Y As Double, ByRef fsize As Double, ByRef ANGLE As Double, ByRef outputline As String, ByRef filenum As Integer)
		' "SYMBOL |X.XX|Y.YY|S.SS|A.AA|LL|TEXT    |
		outputline = "SYMBOL2 |"
		outputline = outputline & (X).ToString("0.00|")
		outputline = outputline & (Y).ToString("0.00|")
		outputline = outputline & (fsize).ToString("0.00|")
		outputline = outputline & (ANGLE).ToString("0.00|")
		outputline = outputline & (pstring.Length()).ToString("0|")
		outputline = outputline & pstring.Trim & "|"
		
		PrintLine(filenum, outputline)
	End Sub
    ''' <summary>
    ''' Writes the fixed-column layout that ReadFile_Old reads: all D lines, then each E line
    ''' followed by its L cards in line and card order. The drainage loop stops at the first blank
    ''' Proj1, while the embankment loop skips blank entries and continues to the bound. FileClose()
    ''' with no argument first closes every file opened through the VB file functions.
    ''' </summary>
    Public Sub xxWriteFile_Old(ByVal FName As String) 'OUTPUT SEQUENTIAL FILE
        Dim I As Integer
        Dim J As Integer
        Dim Z As Integer
        Dim tmp_fmt As String
        Dim FileNum As Integer


        FileClose()

        FileNum = FreeFile()

        FileOpen(FileNum, FName, OpenMode.Output)

        '       WRITE DRAINGE RECORDS
        For I = 1 To Max_Drainage_Recs '250
            If Drainage_Recs(I).Proj1.Trim = "" Then Exit For
            If eng_or_met = "M" Then
                tmp_fmt = "0.000"
            Else
                tmp_fmt = "0.00"
            End If
            ' Widths match Read_Drainage_Old. Proj1 fills indexes 2 to 12 and Str_no_1 fills 13 to
            ' 16, followed by three 7-wide numbers. The space before Str_no_2 falls inside the
            ' 5-character field the reader trims, and the space before Remarks lands on index 79,
            ' which the reader skips. PadRight never truncates, so a Proj1 longer than 11
            ' characters shifts every later column.
            Print(FileNum, "D ")
            Print(FileNum, Drainage_Recs(I).Proj1.Trim.PadRight(11))
            Print(FileNum, Drainage_Recs(I).Str_no_1.Trim.PadRight(4))
            ' A blank or non-numeric value becomes 7 spaces, because removing "0" and "." from the
            ' format leaves nothing.
            Print(FileNum, Format_Number(Drainage_Recs(I).Top_of_str_1.Trim, tmp_fmt, 7))
            Print(FileNum, Format_Number(Drainage_Recs(I).Fl_of_str_1.Trim, tmp_fmt, 7))
            Print(FileNum, Format_Number(Drainage_Recs(I).BOTTOM_of_str_1.Trim, tmp_fmt, 7))
            Print(FileNum, " ")
            Print(FileNum, Drainage_Recs(I).Str_no_2.Trim.PadRight(4))
            Print(FileNum, Format_Number(Drainage_Recs(I).Top_of_str_2.Trim, tmp_fmt, 7))
            Print(FileNum, Format_Number(Drainage_Recs(I).Fl_of_str_2.Trim, tmp_fmt, 7))
            Print(FileNum, Format_Number(Drainage_Recs(I).BOTTOM_of_str_2.Trim, tmp_fmt, 7))
            Print(FileNum, Format_Number(Drainage_Recs(I).Length_str.Trim, tmp_fmt, 8))
            Print(FileNum, Format_Number(Drainage_Recs(I).Pipe_size.Trim, "0", 5))
            Print(FileNum, Drainage_Recs(I).Pipe_type.PadLeft(2))
            Print(FileNum, " ")
            PrintLine(FileNum, Drainage_Recs(I).Remarks.Trim)
        Next I

        '       WRITE EMBANKMENT RECORDS
        For I = 1 To Max_Embankment_Recs '50
            inputline = ""
            If REC002(I).Proj1.Trim = "" Then GoTo 110
            inputline = "E "
            inputline = inputline & REC002(I).Proj1.Trim.PadRight(11)
            ' Surfthk fills indexes 13 to 17, and each following 6-wide number leaves its leading
            ' space on one of the reader's gap indexes.
            inputline = inputline & Format_Number(REC002(I).Surfthk.Trim, "0.000", 5)
            inputline = inputline & Format_Number(REC002(I).Basethk.Trim, "0.000", 6)
            inputline = inputline & Format_Number(REC002(I).SUBGthk.Trim, "0.000", 6)
            inputline = inputline & " " & REC002(I).Location.Trim.PadRight(25)
            inputline = inputline & " " & REC002(I).Inc.Trim.PadRight(1)
            inputline = inputline & " " & REC002(I).Pad1lbl.Trim.PadRight(4)
            inputline = inputline & Format_Number(REC002(I).Pad1thk.Trim, "0.000", 6)
            inputline = inputline & " " & REC002(I).Pad2lbl.Trim.PadRight(4)
            inputline = inputline & Format_Number(REC002(I).Pad2thk.Trim, "0.000", 6)
            inputline = inputline & " " & REC002(I).Pad3lbl.Trim.PadRight(4)
            inputline = inputline & Format_Number(REC002(I).Pad3thk.Trim, "0.000", 6)
            inputline = inputline & " " & REC002(I).Pad4lbl.Trim.PadRight(4)
            inputline = inputline & Format_Number(REC002(I).Pad4thk.Trim, "0.000", 6)
            inputline = inputline & Format_Number(REC002(I).Undercut.Trim, "0", 3)
            inputline = inputline & "          "
            If inputline.Substring(2, 7 - 2).Trim = "" Then GoTo 110 'SUBSTR$(INPUTLINE,03,07)) = "" THEN GOTO 110
            PrintLine(FileNum, inputline.Trim)
            '       WRITE EMBANKMENT LINE RECORD
            For J = 1 To Max_Embankment_Lines_Recs
                For Z = 1 To 2
                    ' A card is skipped only when both its P1 and P2 stations are blank.
                    ' Otherwise, points are appended until the first blank station, and the jump
                    ' to error_exit finishes the card with the points gathered so far.
                    If Recline(I, J, Z).P1_sta.Trim = "" And Recline(I, J, Z).P2_sta.Trim = "" Then GoTo skip_it
                    inputline = "L"
                    ' Puts the card number at index 2, the single character Read_Line_Old reads.
                    inputline = inputline & Z.ToString("0").PadLeft(2)
                    ' "0+" turns station "12" into "12+", padded to "   12+". "00" turns plus "5"
                    ' into "05". The elevation is right-aligned in 9 characters, which lines up
                    ' with the reader's 17-character points.
                    inputline = inputline & Format_Number(Recline(I, J, Z).P1_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P1_plus.Trim, "00", 2)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P1_elevation.Trim, "0.000", 9)
                    If Recline(I, J, Z).P2_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P2_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P2_plus.Trim, "00", 2)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P2_elevation.Trim, "0.000", 9)
                    If Recline(I, J, Z).P3_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P3_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P3_plus.Trim, "00", 2)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P3_elevation.Trim, "0.000", 9)
                    If Recline(I, J, Z).P4_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P4_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P4_plus.Trim, "00", 2)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P4_elevation.Trim, "0.000", 9)
                    If Recline(I, J, Z).P5_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P5_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P5_PLUS.Trim, "00", 2)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P5_elevation.Trim, "0.000", 9)
                    If Recline(I, J, Z).P6_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P6_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P6_PLUS.Trim, "00", 2)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P6_elevation.Trim, "0.000", 9)
error_exit:
                    inputline = inputline + "             "
                    ' The card is dropped when columns 4 to 8 are blank. This happens when the
                    ' first station is not numeric and Format_Number returns spaces up to its "+".
                    If inputline.Substring(3, 8 - 3).Trim = "" Then GoTo skip_it
                    PrintLine(FileNum, inputline.Trim)
skip_it:
                Next Z
            Next J
110:
        Next I

        FileClose(FileNum)
    End Sub

    ''' <summary>
    ''' Formats a numeric string with a .NET custom format and right-aligns it to Pad characters;
    ''' Pad 0 leaves it unpadded. Non-numeric or blank input gives only the format's other
    ''' characters, such as a closing "|", so fixed columns keep their width and delimited fields
    ''' their separators. For example, ("12.346", "0.00", 7) gives "  12.35" and ("", "0.00|", 7)
    ''' gives "      |".
    ''' </summary>
    Function Format_Number(ByVal Num_Passed As String, ByVal nFmt As String, ByVal Pad As Integer) As String

        Dim dbl As Double
        Dim Ret_Num As String

        If Not IsNumeric(Num_Passed.Trim) Then
            ' Removing every "0" and "." leaves only the literal characters: "0.00|" gives "|",
            ' "0+" gives "+", "00:" gives ":", and "0.000" gives "".
            Ret_Num = nFmt.Replace("0", "").Replace(".", "")

        ElseIf Num_Passed.Trim = "" Then
            Ret_Num = " "
        Else

            dbl = Convert.ToDouble(Convert.ToDecimal(Num_Passed.Trim))
            ' Custom formats round to their places and copy literals, so 12 with "0+" gives "12+"
            ' and 24.6 with "0|" gives "25|". The decimal separator follows the current culture.
            Ret_Num = dbl.ToString(nFmt)
        End If
        If Pad > 0 Then
            Ret_Num = Ret_Num.PadLeft(Pad)
        End If
        Format_Number = Ret_Num
    End Function

    ''' <summary>
    ''' Writes the pipe-delimited layout that ReadFile_Delim recognises: a header line, then D, E
    ''' and L lines in the same order as the fixed-column writer. The field order matches the
    ''' Read_*_Delim routines. Like the other writer, this first closes every open VB file number
    ''' and stops drainage output at the first blank Proj1.
    ''' </summary>
    Public Sub WriteFile_DeLim(ByVal FName As String) 'OUTPUT SEQUENTIAL FILE
        Dim I As Integer
        Dim J As Integer
        Dim Z As Integer
        Dim tmp_fmt As String
        Dim FileNum As Integer
        FileClose()

        FileNum = FreeFile()

        FileOpen(FileNum, FName, OpenMode.Output)
        ' With eng_or_met set to "M", the header reads "ZALRITO |M | ".
        Print(FileNum, "ZALRITO |")
        Print(FileNum, eng_or_met)
        PrintLine(FileNum, " | ")

        '       WRITE DRAINGE RECORDS
        For I = 1 To Max_Drainage_Recs
            If Drainage_Recs(I).Proj1.Trim = "" Then Exit For
            If eng_or_met = "M" Then
                tmp_fmt = "0.000|"
            Else
                tmp_fmt = "0.00|"
            End If
            Print(FileNum, "D |")
            Print(FileNum, Drainage_Recs(I).Proj1.Trim)
            Print(FileNum, "|")
            Print(FileNum, Drainage_Recs(I).Str_no_1.Trim)
            Print(FileNum, "|")
            ' A blank value is written as " |", so the field holds a space rather than nothing;
            ' the reader trims it either way.
            If Drainage_Recs(I).Top_of_str_1.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).Top_of_str_1.Trim, tmp_fmt, 0))
            End If
            If Drainage_Recs(I).Fl_of_str_1.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).Fl_of_str_1.Trim, tmp_fmt, 0))
            End If
            If Drainage_Recs(I).BOTTOM_of_str_1.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).BOTTOM_of_str_1.Trim, tmp_fmt, 0))
            End If
            Print(FileNum, Drainage_Recs(I).Str_no_2.Trim)
            Print(FileNum, "|")
            If Drainage_Recs(I).Top_of_str_2.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).Top_of_str_2.Trim, tmp_fmt, 0))
            End If
            If Drainage_Recs(I).Fl_of_str_2.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).Fl_of_str_2.Trim, tmp_fmt, 0))
            End If
            If Drainage_Recs(I).BOTTOM_of_str_2.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).BOTTOM_of_str_2.Trim, tmp_fmt, 0))
            End If
            If Drainage_Recs(I).Length_str.Trim = "" Then
                Print(FileNum, " |")
            Else
                Print(FileNum, Format_Number(Drainage_Recs(I).Length_str.Trim, tmp_fmt, 0))
            End If
            If Drainage_Recs(I).Pipe_size.Trim = "" Then
                Print(FileNum, " |")
            Else
                ' Pipe size is rounded to a whole number with its own separator, so "24.6" is
                ' written as "25|".
                Print(FileNum, Format_Number(Drainage_Recs(I).Pipe_size.Trim, "0|", 0))
            End If
            Print(FileNum, Drainage_Recs(I).Pipe_type.PadLeft(2))
            Print(FileNum, "|")
            Print(FileNum, Drainage_Recs(I).Remarks.Trim)
            PrintLine(FileNum, "|")
        Next I

        '       WRITE EMBANKMENT RECORDS
        For I = 1 To Max_Embankment_Recs '50
            inputline = ""
            If REC002(I).Proj1.Trim = "" Then GoTo 110
            inputline = "E |"
            inputline = inputline & REC002(I).Proj1.Trim
            inputline = inputline & "|"
            ' Embankment numbers use "0.000" with no "|" inside, so the separator is added
            ' separately. A blank value leaves an empty field, which Read_Embank_Delim stores as
            ' "".
            inputline = inputline & Format_Number(REC002(I).Surfthk.Trim, "0.000", 0)
            inputline = inputline & "|"
            inputline = inputline & Format_Number(REC002(I).Basethk.Trim, "0.000", 0)
            inputline = inputline & "|"
            inputline = inputline & Format_Number(REC002(I).SUBGthk.Trim, "0.000", 0)
            inputline = inputline & "|"
            inputline = inputline & " " & REC002(I).Location.Trim
            inputline = inputline & "|"
            inputline = inputline & " " & REC002(I).Inc.Trim.PadRight(1)
            inputline = inputline & "|"
            ' With label "SAND" and thickness "0.5", the pad field becomes " SAND;0.500", which
            ' Read_Embank_Delim splits back on ";".
            inputline = inputline + " " & REC002(I).Pad1lbl.Trim
            inputline = inputline & ";"
            inputline = inputline & Format_Number(REC002(I).Pad1thk.Trim, "0.000", 0)
            inputline = inputline & "|"
            inputline = inputline + " " & REC002(I).Pad2lbl.Trim
            inputline = inputline & ";"
            inputline = inputline & Format_Number(REC002(I).Pad2thk.Trim, "0.000", 0)
            inputline = inputline & "|"
            inputline = inputline + " " & REC002(I).Pad3lbl.Trim
            inputline = inputline & ";"
            inputline = inputline & Format_Number(REC002(I).Pad3thk.Trim, "0.000", 0)
            inputline = inputline & "|"
            inputline = inputline + " " & REC002(I).Pad4lbl.Trim
            inputline = inputline & ";"
            inputline = inputline & Format_Number(REC002(I).Pad4thk.Trim, "0.000", 0)
            inputline = inputline & "|"
            ' Undercut keeps three decimals here, while the fixed-column writer rounds it to a
            ' whole number in 3 characters.
            inputline = inputline + " " & Format_Number(REC002(I).Undercut.Trim, "0.000", 0)
            ' These two extra fields come after field 11 and are ignored by Read_Embank_Delim.
            inputline = inputline & " |"
            inputline = inputline & " |"
            inputline = inputline & "          "
            If inputline.Substring(2, 7 - 2).Trim = "" Then GoTo 110 'SUBSTR$(INPUTLINE,03,07)) = ""
            PrintLine(FileNum, inputline.Trim)
            '       WRITE EMBANKMENT LINE RECORD
            For J = 1 To Max_Embankment_Lines_Recs
                For Z = 1 To 2
                    If Recline(I, J, Z).P1_sta.Trim = "" And Recline(I, J, Z).P2_sta.Trim = "" Then GoTo skip_it
                    inputline = "L |"
                    ' Produces " 1|", which Read_Line_Delim reads back as field 1.
                    inputline = inputline & Z.ToString("0|").PadLeft(3)
                    ' Station "12", plus "5" and elevation "101.25" give "   12+05:  101.250|".
                    ' Read_Line_Delim splits this on ":", then Station_Split turns it into "12"
                    ' and "05".
                    inputline = inputline & Format_Number(Recline(I, J, Z).P1_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P1_plus.Trim, "00:", 3)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P1_elevation.Trim, "0.000", 9)
                    inputline = inputline & "|"
                    ' Jumping to error_exit keeps the "|" after the last point written, which is
                    ' the empty trailing field Read_Line_Delim counts on.
                    If Recline(I, J, Z).P2_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P2_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P2_plus.Trim, "00:", 3)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P2_elevation.Trim, "0.000", 9)
                    inputline = inputline & "|"
                    If Recline(I, J, Z).P3_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P3_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P3_plus.Trim, "00:", 3)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P3_elevation.Trim, "0.000", 9)
                    inputline = inputline & "|"
                    If Recline(I, J, Z).P4_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P4_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P4_plus.Trim, "00:", 3)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P4_elevation.Trim, "0.000", 9)
                    inputline = inputline & "|"
                    If Recline(I, J, Z).P5_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P5_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P5_PLUS.Trim, "00:", 3)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P5_elevation.Trim, "0.000", 9)
                    inputline = inputline & "|"
                    If Recline(I, J, Z).P6_sta.Trim = "" Then GoTo error_exit
                    inputline = inputline & Format_Number(Recline(I, J, Z).P6_sta.Trim, "0+", 6)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P6_PLUS.Trim, "00:", 3)
                    inputline = inputline & Format_Number(Recline(I, J, Z).P6_elevation.Trim, "0.000", 9)
                    inputline = inputline & "|"
error_exit:
                    inputline = inputline & "             "
                    If inputline.Substring(3, 8 - 3).Trim = "" Then GoTo skip_it
                    PrintLine(FileNum, inputline.Trim)
skip_it:
                Next Z
            Next J
110:
        Next I

        FileClose(FileNum)
    End Sub
	
	''' <summary>
	''' Converts text to Double and treats Nothing, empty or whitespace as 0; " 3.5 " gives 3.5. In
	''' VB, comparing a String to Nothing with = is also true for "", so the first test catches
	''' both. Because elem1 is ByRef, a Nothing argument is replaced by "" in the caller's variable.
	''' </summary>
	Public Function Str_2_Real(ByRef elem1 As String) As Double
		
		Dim dbl As Double
		
		If elem1 = Nothing Then
			elem1 = ""
		End If
		If elem1.Trim = "" Then
			dbl = 0
		Else
			dbl = Convert.ToDouble(Convert.ToDecimal(elem1))
		End If
		Str_2_Real = dbl
	End Function
	
	''' <summary>
	''' Same input rules as Str_2_Real. Convert.ToInt32 on a Decimal rounds halves to the even
	''' neighbour, so "2.5" gives 2 and "3.5" gives 4. Values outside the Integer range throw
	''' OverflowException.
	''' </summary>
	Public Function Str_2_Int(ByRef elem1 As String) As Integer
		
		Dim int1 As Integer
		
		If elem1 = Nothing Then
			elem1 = ""
		End If
		If elem1.Trim = "" Then
			int1 = 0
		Else
			int1 = Convert.ToInt32(Convert.ToDecimal(elem1))
		End If
		Str_2_Int = int1
	End Function
	
	''' <summary>
	''' Builds station text as station × 100 + plus, formatted "0+00" so the last two digits follow
	''' the "+". ("12", "50") gives 1250, or "12+50", while ("12", "150") gives 1350, or "13+50", so
	''' an oversized plus carries into the station. Non-numeric parts count as 0, so ("", "7") gives
	''' "0+07". The result comes back through the ByRef Station.
	''' </summary>
	Public Sub Station_Build(ByVal ASta As String, ByVal APlus As String, ByRef Station As String)
		
		Dim tSta As Double
		Dim tSta_plus As Double
		tSta = 0.0#
		tSta_plus = 0.0#
		
		If IsNumeric(ASta.Trim) Then
			tSta = Convert.ToDouble(Convert.ToDecimal(ASta.Trim))
		End If
		If IsNumeric(APlus.Trim) Then
			tSta_plus = Convert.ToDouble(Convert.ToDecimal(APlus.Trim))
		End If
		tSta = tSta * 100 + tSta_plus
		Station = tSta.ToString("0+00")
		
	End Sub
	
	''' <summary>
	''' Returns the text before the first "+" as Sta and the text between the first and second "+"
	''' as Plus: "12+50" gives "12" and "50". A blank station written by WriteFile_DeLim arrives as
	''' "+05", giving an empty Sta. Text with no "+" has no element 1 and throws
	''' IndexOutOfRangeException.
	''' </summary>
	Public Sub Station_Split(ByVal ASta As String, ByRef Sta As String, ByRef Plus As String)
		
		Dim aryStr() As String
		
		aryStr = ASta.Split("+")
		Sta = aryStr(0).Trim
		Plus = aryStr(1).Trim
	End Sub
End Module
