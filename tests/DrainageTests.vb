Imports System.IO

''' <summary>
''' The drainage form (form1), opened as the main form's "Drainage Data and Plot" opens it, and
''' its plots.
''' </summary>
<Collection("Forms")>
Public Class DrainageTests

    ''' <summary>
    ''' Starts from a new file so each test sees empty records, then shows the default form1
    ''' instance from My.Forms, the same object the program's own code reaches.
    ''' </summary>
    Private Shared Function OpenDrainage() As form1
        Program.NewFile()
        Dim drainage = Global.ZalriTo.My.MyProject.Forms.form1
        drainage.Show()
        Return drainage
    End Function

    ''' <summary>
    ''' Fills one drainage line by focusing each field before its text is set, so that leaving a
    ''' field runs what the form does on leaving it. With flowLine Nothing, the flow line is left
    ''' for the form to fill from an earlier record with the same structure number.
    ''' </summary>
    Private Shared Sub Type(ByVal drainage As form1, ByVal project As String, ByVal size As String, ByVal structure1 As String, ByVal flowLine As String)
        drainage.Project1.Text = project
        drainage.PLength.Text = "50.00"
        drainage.Psize.Text = size
        drainage.s1.Focus()
        drainage.s1.Text = structure1
        drainage.Fos1.Focus()
        If flowLine IsNot Nothing Then drainage.Fos1.Text = flowLine
        drainage.Bos1.Focus()
        ' The second flow line is set to a copy of the first, so both ends of the pipe carry an
        ' elevation.
        drainage.Fos2.Text = drainage.Fos1.Text
    End Sub

    <Fact>
    Public Sub Typed_Record_Lands_In_Records_With_Bottom_From_Flow_Line()
        Dim drainage = OpenDrainage()
        ' The flow line is expected back with two decimals, 100.6 showing as 100.60. The bottom is
        ' expected 0.75 below it for a size 24 pipe: 100.60 - 0.75 = 99.85.
        Type(drainage, "12345678901", "24", "S1", "100.6")
        Assert.Equal("100.60", drainage.Fos1.Text)
        Assert.Equal("99.85", drainage.Bos1.Text)
        Click(drainage.SpinUp1)
        ' Moving up stores the line in record 1 and moves to position 2, whose empty fields clear
        ' the project box.
        Assert.Equal(2S, DENSITY.Drainage_Rec_Pos)
        Assert.Equal("12345678901", DENSITY.Drainage_Recs(1).Proj1)
        Assert.Equal("99.85", DENSITY.Drainage_Recs(1).BOTTOM_of_str_1)
        ' No pipe type was picked, yet record 1 is expected to hold type 1.
        Assert.Equal("1", DENSITY.Drainage_Recs(1).Pipe_type)
        Assert.Equal("", drainage.Project1.Text)
        Click(drainage.SpinDown1)
        ' Passing through the structure number again keeps an edited elevation.
        drainage.Fos1.Text = "101"
        ' Focusing s1 and then Fos1 passes back through the structure number. The typed 101 must
        ' stay rather than be replaced from the record, and it shows as 101.00.
        drainage.s1.Focus()
        drainage.Fos1.Focus()
        Assert.Equal("101.00", drainage.Fos1.Text)
        ' The old recovery file is removed first, so its presence afterwards can only come from
        ' Return writing it.
        File.Delete("Recovery.rcv")
        drainage.Mnu_Return.PerformClick()
        Assert.True(drainage.IsDisposed)
        Assert.True(File.Exists("Recovery.rcv"))
    End Sub

    <Fact>
    Public Sub Structure_Lookup_And_Copy_Previous_Fill_From_Earlier_Record()
        Dim drainage = OpenDrainage()
        Type(drainage, "12345678901", "24", "S1", "100")
        Click(drainage.SpinUp1)
        ' After one stored line, Previous Header is expected to bring that line's project number
        ' into the new line.
        Click(drainage.Cmd_Previous_Header)
        Assert.Equal("12345678901", drainage.Project1.Text)
        Type(drainage, drainage.Project1.Text, "24", "S1", Nothing)
        Assert.Equal("100.00", drainage.Fos1.Text)
        Assert.Equal("99.25", drainage.Bos1.Text)
        drainage.s2.Focus()
        drainage.s2.Text = "S9"
        drainage.Fos2.Focus()
        drainage.Fos2.Text = "98"
        Click(drainage.SpinDown1)
        Assert.Equal("S1", DENSITY.Drainage_Recs(2).Str_no_1)
        Assert.Equal("97.25", DENSITY.Drainage_Recs(2).BOTTOM_of_str_2)
        ' With no answers given, any box that Return opens fails the test.
        Answering(Sub() drainage.Mnu_Return.PerformClick())
    End Sub

    <Fact>
    Public Sub Pipe_Type_Lists_Its_Sizes_And_A_Size_Not_Listed_Stops_Navigation()
        Dim drainage = OpenDrainage()
        ' Pipe type index 2 is expected to list exactly Pipe_Count_Ecp sizes, the fourth of which
        ' is 24.
        drainage.PTYPE.SelectedIndex = 2
        Assert.Equal(CInt(DENSITY.Pipe_Count_Ecp), drainage.Combo1.Items.Count)
        drainage.Combo1.SelectedIndex = 3
        Assert.Equal("24", drainage.Psize.Text.Trim)
        drainage.PTYPE.SelectedIndex = 1
        ' Str puts a leading space before a non-negative number, so the list item is compared in
        ' that form.
        Assert.Equal(Str(DENSITY.pipe_diameter(2, 1)), drainage.Combo1.Items(1))
        drainage.PTYPE.SelectedIndex = 4
        ' Pipe type index 4 is expected to show Any instead of a size.
        Assert.Equal("Any", drainage.Combo1.Text)
        drainage.PTYPE.SelectedIndex = 0
        Type(drainage, "12345678901", "24", "S1", "100")
        drainage.Psize.Text = "25"
        ' Size 25 is not in the list and 2x is no number. Each gives one message, answered OK, and
        ' neither may move on or store record 1.
        Answering(Sub() Click(drainage.SpinUp1), "OK")
        drainage.Psize.Text = "2x"
        Answering(Sub() Click(drainage.SpinUp1), "OK")
        Assert.Equal(1S, DENSITY.Drainage_Rec_Pos)
        Assert.Equal("", DENSITY.Drainage_Recs(1).Proj1)
        ' A listed size is put back so that Return raises no message.
        drainage.Psize.Text = "24"
        Answering(Sub() drainage.Mnu_Return.PerformClick())
    End Sub

    <Fact>
    Public Sub Delete_Current_Record_Moves_Later_Records_Up()
        Dim drainage = OpenDrainage()
        For Each s In {"B", "C"}
            ' Asc("B") - 64 is 2 and Asc("C") - 64 is 3, so B and C fill records 2 and 3, with
            ' every text field given a value.
            DENSITY.Drainage_Recs(Asc(s) - 64) = New DENSITY.density_record With {.Proj1 = s, .Str_no_1 = s, .Fl_of_str_1 = "100", .Fl_of_str_2 = "100", .Pipe_size = "24", .Pipe_type = "1",
                .Remarks = "", .Top_of_str_1 = "", .BOTTOM_of_str_1 = "", .Str_no_2 = "", .Top_of_str_2 = "", .BOTTOM_of_str_2 = "", .Length_str = ""}
        Next
        Type(drainage, "A", "24", "A", "100")
        ' SpinUp2 is expected to land on position 3, the last filled record, not on the next one.
        Click(drainage.SpinUp2)
        Assert.Equal(3S, DENSITY.Drainage_Rec_Pos)
        Click(drainage.SpinDown1)
        ' Answering No leaves B in record 2. Answering Yes moves C up from 3 to 2, shows it on the
        ' form and empties record 3.
        Answering(Sub() drainage.Del_Drain_Rec.PerformClick(), "No")
        Assert.Equal("B", DENSITY.Drainage_Recs(2).Proj1)
        Answering(Sub() drainage.Del_Drain_Rec.PerformClick(), "Yes")
        Assert.Equal("C", DENSITY.Drainage_Recs(2).Proj1)
        Assert.Equal("C", drainage.Project1.Text)
        Assert.Equal("", DENSITY.Drainage_Recs(3).Proj1)
        Answering(Sub() drainage.Mnu_Return.PerformClick())
    End Sub

    <Fact>
    Public Sub Prepare_Plots_Writes_A_Sheet_Per_Pick_And_Shows_Them()
        Dim drainage = OpenDrainage()
        Type(drainage, "12345678901", "24", "S1", "100")
        Click(drainage.SpinUp1)
        Type(drainage, "12345678902", "24", "S2", "90")
        ' A start page that is no number ends the build with a message.
        Answering(Sub() drainage.Mnu_Build_Ipf_Files.PerformClick(), "Select All", "Continue", "x|OK", "OK")
        Assert.Equal("", DENSITY.Selected_Plot_Files(1).IPF_Fname)
        ' The second build opens a Continue box and an OK box before the list. Start page 5
        ' numbers the two sheets 5 and 6. The view starts at the first sheet and Next Sheet moves
        ' it to the second, so Sel_This ends at 2.
        Answering(Sub() drainage.Mnu_Build_Ipf_Files.PerformClick(),
                  "Continue", "OK", "Select All", "Continue", "5|OK", "Start Display at Selected Item", "Next Sheet", "Return", "Return")
        ' The sheets are written under TmpPath as DRAIN001 and DRAIN002.
        Assert.True(File.Exists(Path.Combine(DENSITY.TmpPath, "DRAIN002.ipf")))
        Assert.Equal("DRAIN001.ipf", DENSITY.Selected_Plot_Files(1).IPF_Fname)
        Assert.StartsWith("   6S2", DENSITY.Selected_Plot_Files(2).IPF_Desc)
        Assert.Equal(2, Plot_Print.Sel_This)
        Answering(Sub() drainage.Mnu_Return.PerformClick())
    End Sub
End Class
