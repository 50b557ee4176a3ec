Imports System.IO

<Assembly: CollectionBehavior(MaxParallelThreads:=1)>

''' <summary>
''' Every test class here is in the Forms collection, and with at most one thread xUnit runs them
''' one at a time. They share DENSITY's state, the My.Forms instances and Recovery.rcv in the
''' working folder.
''' </summary>
<Collection("Forms")>
Public Class MainFormTests

    <Fact>
    Public Sub Starts_English_And_Switches_Units()
        ' Program.Start is expected to open in English units, with file mask DLE.
        Dim main = Program.Start()
        Assert.Equal("E", DENSITY.eng_or_met)
        Assert.Equal("DLE", DENSITY.File_Mask)
        ' Switching to metric sets the lift to 0.15, sub units to 1000 and pipe_diameter(20, 1) to
        ' 3000, with a title ending in " - SI". Switching back restores 0.5, 12 and 120, with " -
        ' non SI".
        main.Met_Opt.PerformClick()
        Assert.Equal("M", DENSITY.eng_or_met)
        Assert.Equal("DLM", DENSITY.File_Mask)
        Assert.Equal(0.15!, DENSITY.Lift_Value)
        Assert.Equal(1000S, DENSITY.sub_units)
        Assert.Equal(3000S, DENSITY.pipe_diameter(20, 1))
        Assert.EndsWith(" - SI", main.Text)
        main.Eng_Opt.PerformClick()
        Assert.Equal("E", DENSITY.eng_or_met)
        Assert.Equal("DLE", DENSITY.File_Mask)
        Assert.Equal(0.5!, DENSITY.Lift_Value)
        Assert.Equal(12S, DENSITY.sub_units)
        Assert.Equal(120S, DENSITY.pipe_diameter(20, 1))
        Assert.EndsWith(" - non SI", main.Text)
    End Sub

    <Fact>
    Public Sub About_Shows_Version_And_OK_Closes()
        Dim main = Program.Start()
        ' The About box is the default Aboutscreen instance, expected visible with the software
        ' version in Label2.
        main.Mnu_About.PerformClick()
        Dim about = Global.ZalriTo.My.MyProject.Forms.Aboutscreen
        Assert.True(about.Visible)
        Assert.Contains(DENSITY.Soft_ver, about.Label2.Text)
        about.Cmd_OK.PerformClick()
        ' OK may either close the box or hide it; either one passes.
        Assert.True(about.IsDisposed OrElse Not about.Visible)
    End Sub

    <Fact>
    Public Sub New_File_Clears_Records()
        Dim main = Program.Start()
        DENSITY.Drainage_Recs(1).Proj1 = "OLD"
        ' Marking the file unsaved makes New File ask first. Answering Yes is expected to leave
        ' the records, and No to clear them.
        DENSITY.File_Saved = False
        Answering(Sub() main.Cmd_New_File.PerformClick(), "Yes")
        Assert.Equal("OLD", DENSITY.Drainage_Recs(1).Proj1)
        Answering(Sub() main.Cmd_New_File.PerformClick(), "No")
        Assert.Equal("", DENSITY.Drainage_Recs(1).Proj1)
        ' After No, a file counts as selected and Label1 reads Starting a New File.
        Assert.True(DENSITY.File_Selected)
        Assert.Equal("Starting a New File", main.Label1.Text)
    End Sub

    <Fact>
    Public Sub Opens_Delimited_File()
        Dim main = Program.Start()
        Dim name = Path.Combine(Path.GetTempPath(), "open_test.DLE")
        ' Fields are split by |. After the file header line, D lines land in Drainage_Recs, E
        ' lines in REC002 and L lines in Recline cards.
        File.WriteAllLines(name, {
            "ZALRITO |E | ",
            "D |12345678901|S1|105.00|100.00|99.25|S2| |101.00|100.25|50.00|24| 1|First pipe|",
            "E |12345678901|0.125|0.500|1.000| SR 5 LT| |  SHBS;0.250| ;| ;| ;| 0.000 | |",
            "L | 1|   12+00:  100.000|   12+50:  101.000|",
            "L | 2|   12+00:   99.000|   12+50:  100.000|"})
        ' With the file marked saved, Open asks no question before the file box.
        DENSITY.File_Saved = True
        ' The path is typed into the box's text field, then Open is pressed.
        Answering(Sub() main.Cmd_Open_File.PerformClick(), name & "|Open")
        Assert.Equal("open_test.DLE", main.Label1.Text)
        ' Cancelling a second Open keeps the records read.
        Answering(Sub() main.Cmd_Open_File.PerformClick(), "No", "Cancel")
        ' The blank Top_of_str_2 field reads as empty, and the E line's SHBS;0.250 gives the label
        ' SHBS.
        Assert.Equal("S2", DENSITY.Drainage_Recs(1).Str_no_2)
        Assert.Equal("", DENSITY.Drainage_Recs(1).Top_of_str_2)
        Assert.Equal("First pipe", DENSITY.Drainage_Recs(1).Remarks)
        Assert.Equal("SR 5 LT", DENSITY.REC002(1).Location)
        Assert.Equal("SHBS", DENSITY.REC002(1).Pad1lbl)
        ' 12+50 gives plus 50 on card 1. The L line numbered 2 fills card 2, so its 99.000 is card
        ' 2's first elevation.
        Assert.Equal("50", DENSITY.Recline(1, 1, 1).P2_plus)
        Assert.Equal("99.000", DENSITY.Recline(1, 1, 2).P1_elevation)
        Assert.True(DENSITY.File_Selected)
    End Sub

    <Fact>
    Public Sub Opens_Old_Fixed_Width_File()
        Dim main = Program.Start()
        ' Records are cleared, written in the old fixed-width layout, then cleared again, so every
        ' assert after Open reads only what came back from that file.
        DENSITY.INIT_arrays()
        DENSITY.Drainage_Recs(1) = New DENSITY.density_record With {.Proj1 = "12345678901", .Str_no_1 = "S1", .Top_of_str_1 = "105", .Fl_of_str_1 = "100",
            .BOTTOM_of_str_1 = "99.25", .Str_no_2 = "S2", .Top_of_str_2 = "1006.25", .Fl_of_str_2 = "101", .BOTTOM_of_str_2 = "100.25",
            .Length_str = "50", .Pipe_size = "24", .Pipe_type = "3", .Remarks = "Old pipe"}
        DENSITY.REC002(1).Proj1 = "12345678901"
        DENSITY.REC002(1).Location = "SR 5 LT"
        DENSITY.REC002(1).Pad2lbl = "SHSG"
        DENSITY.REC002(1).Pad2thk = "0.5"
        DENSITY.Recline(1, 1, 1) = New DENSITY.embank_line_record With {.P1_sta = "12", .P1_plus = "5", .P1_elevation = "100", .P2_sta = "13", .P2_plus = "0", .P2_elevation = "101",
            .P3_sta = "", .P4_sta = "", .P5_sta = "", .P6_sta = ""}
        Dim name = Path.Combine(Path.GetTempPath(), "old_test.DLE")
        DENSITY.xxWriteFile_Old(name)
        DENSITY.INIT_arrays()
        DENSITY.File_Saved = True
        Answering(Sub() main.Cmd_Open_File.PerformClick(), name & "|Open")
        Assert.Equal("old_test.DLE", main.Label1.Text)
        Assert.Equal("S2", DENSITY.Drainage_Recs(1).Str_no_2)
        Assert.Equal("100.25", DENSITY.Drainage_Recs(1).BOTTOM_of_str_2)
        Assert.Equal("3", DENSITY.Drainage_Recs(1).Pipe_type)
        Assert.Equal("Old pipe", DENSITY.Drainage_Recs(1).Remarks)
        Assert.Equal("SR 5 LT", DENSITY.REC002(1).Location)
        Assert.Equal("0.500", DENSITY.REC002(1).Pad2thk)
        ' Values come back padded: plus 5 as 05, Pad2thk 0.5 as 0.500 and elevation 101 as
        ' 101.000.
        Assert.Equal("05", DENSITY.Recline(1, 1, 1).P1_plus)
        Assert.Equal("101.000", DENSITY.Recline(1, 1, 1).P2_elevation)
    End Sub

    <Fact>
    Public Sub Save_As_Writes_What_Open_Reads_And_Save_Refuses_A_New_File()
        Dim main = Program.Start()
        DENSITY.File_Saved = True
        ' With the file marked saved, New File asks nothing. Save on the new file gives one
        ' message, answered OK, and File_Saved stays False.
        main.Cmd_New_File.PerformClick()
        Answering(Sub() main.Cmd_Save_File.PerformClick(), "OK")
        Assert.False(DENSITY.File_Saved)
        DENSITY.Drainage_Recs(1).Proj1 = "12345678901"
        DENSITY.Drainage_Recs(1).Top_of_str_1 = "none"
        DENSITY.Drainage_Recs(1).Fl_of_str_1 = "100"
        DENSITY.Drainage_Recs(1).Pipe_type = "1"
        DENSITY.REC002(1).Proj1 = "12345678901"
        DENSITY.REC002(1).Pad1lbl = "SHBS"
        For card = 1 To 2
            DENSITY.Recline(1, 1, card) = New DENSITY.embank_line_record With {.P1_sta = "12", .P1_plus = "00", .P1_elevation = "99", .P2_sta = "12", .P2_plus = "50", .P2_elevation = "98.5",
                .P3_sta = "", .P4_sta = "", .P5_sta = "", .P6_sta = ""}
        Next
        ' Card 1's first plus is emptied to check that an empty plus comes back empty.
        DENSITY.Recline(1, 1, 1).P1_plus = ""
        Dim name = Path.Combine(Path.GetTempPath(), "saved_test.DLE")
        ' The old file is removed so that Save As finds nothing there when it writes.
        File.Delete(name)
        Answering(Sub() main.Cmd_SaveAs_File.PerformClick(), name & "|Save")
        Assert.True(DENSITY.File_Saved)
        Assert.Equal("saved_test.DLE", main.Label1.Text)
        DENSITY.Drainage_Recs(1).Fl_of_str_1 = "101"
        ' Save writes to the name Save As set. Reading it back shows 101 as 101.00, along with the
        ' pad label and 98.500.
        main.Cmd_Save_File.PerformClick()
        DENSITY.ReadFile_Delim(name)
        Assert.Equal("101.00", DENSITY.Drainage_Recs(1).Fl_of_str_1)
        Assert.Equal("", DENSITY.Recline(1, 1, 1).P1_plus)
        Assert.Equal("SHBS", DENSITY.REC002(1).Pad1lbl)
        Assert.Equal("98.500", DENSITY.Recline(1, 1, 2).P2_elevation)
    End Sub

    <Fact>
    Public Sub Exit_Deletes_Plot_Files_And_Recovery()
        Dim main = Program.Start()
        ' The plot file goes in the program's folder and the recovery file in the working folder,
        ' then the file is marked unsaved so that Exit asks.
        Dim folder = Global.ZalriTo.My.MyProject.Application.Info.DirectoryPath
        File.WriteAllText(Path.Combine(folder, "DRAIN001.ipf"), "")
        File.WriteAllText("Recovery.rcv", "")
        DENSITY.File_Saved = False
        ' Yes is expected to keep the program open. No closes it and removes both files.
        Answering(Sub() main.Btn_Exit.PerformClick(), "Yes")
        Assert.True(main.Visible)
        Answering(Sub() main.Btn_Exit.PerformClick(), "No")
        Assert.True(main.IsDisposed)
        Assert.False(File.Exists(Path.Combine(folder, "DRAIN001.ipf")))
        Assert.False(File.Exists("Recovery.rcv"))
    End Sub

    <Fact>
    Public Sub Recovery_Box_Reads_Recovery_File_On_Yes_Only()
        ' The check runs once answering No and once answering Yes to the recovery box.
        For Each yes In {False, True}
            DENSITY.File_Saved = True
            ' A start and close with the file saved comes first. Then a one-record recovery file
            ' is written and the arrays cleared, so only Yes can bring RECOVERED back.
            Program.Start().Close()
            DENSITY.INIT_arrays()
            DENSITY.Drainage_Recs(1).Proj1 = "RECOVERED"
            DENSITY.WriteFile_DeLim("Recovery.rcv")
            DENSITY.INIT_arrays()
            Dim main = Program.Start()
            Assert.True(main.RecoverBox.Visible)
            If yes Then main.Cmd_Yes.PerformClick() Else main.Cmd_No.PerformClick()
            Assert.False(main.RecoverBox.Visible)
            Assert.Equal(If(yes, "RECOVERED", ""), DENSITY.Drainage_Recs(1).Proj1)
            Assert.Equal(yes, DENSITY.File_Selected)
        Next
        ' After a close with the file saved, the next start is expected to show no recovery box.
        DENSITY.File_Saved = True
        Program.Start().Close()
        Assert.False(Program.Start().RecoverBox.Visible)
    End Sub

    <Fact>
    Public Sub Help_Menu_Asks_For_The_Help_File()
        Dim main = Program.Start()
        ' Help is expected to set the help file to ZalriTos.chm.
        main.Mnu_Help.PerformClick()
        Assert.Equal("ZalriTos.chm", DENSITY.HelpFile)
    End Sub
End Class
