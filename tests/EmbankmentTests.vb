Imports System.IO

''' <summary>
''' The embankment form (Form2), opened as the main form's "Embankment Data and Plot" opens it,
''' and its plots.
''' </summary>
<Collection("Forms")>
Public Class EmbankmentTests

    ''' <summary>
    ''' Starts from a new file, then shows the default Form2 instance from My.Forms, as the program
    ''' reaches it.
    ''' </summary>
    Private Shared Function OpenEmbankment() As Form2
        Program.NewFile()
        Dim embankment = Global.ZalriTo.My.MyProject.Forms.Form2
        embankment.Show()
        Return embankment
    End Function

    ''' <summary>
    ''' Fills the header fields a test needs; the surface thickness 0.125 is what the stored record
    ''' is later checked against.
    ''' </summary>
    Private Shared Sub Header(ByVal embankment As Form2, ByVal project As String, ByVal location As String)
        embankment.Project1.Text = project
        embankment.Location1.Text = location
        embankment.Surface_Thickness.Text = "0.125"
    End Sub

    ' Types the second station of the line on screen, its plus filled as the form fills it.
    Private Shared Sub SecondStation(ByVal embankment As Form2, ByVal station As String, ByVal proposed As String, ByVal ground As String)
        embankment.Station2.Focus()
        embankment.Station2.Text = station
        embankment.Plus2.Focus()
        embankment.Proposed2.Text = proposed
        embankment.Ground2.Text = ground
    End Sub

    ' The key goes down in a focused field, as the keyboard sends it.
    Private Shared Sub PressEnter(ByVal field As Control)
        field.Focus()
        ' OnKeyDown is protected, so it is found on Control by reflection and invoked on the
        ' field. Invoke dispatches to any override, and the KeyDown handlers run as they would for
        ' a real key.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(field, {New KeyEventArgs(Keys.Enter)})
    End Sub

    <Fact>
    Public Sub Header_And_Two_Lines_Land_In_Records()
        Dim embankment = OpenEmbankment()
        Header(embankment, "12345678901", "SR 5 LT")
        embankment.Station1.Text = "12"
        ' Leaving Station1 for Plus1 is expected to fill the plus with 00.
        embankment.Plus1.Focus()
        Assert.Equal("00", embankment.Plus1.Text)
        embankment.Proposed1.Text = "100"
        SecondStation(embankment, "12", "101", "99")
        ' Plus2 is set after SecondStation, so 50 replaces the plus the form filled.
        embankment.Plus2.Text = "50"
        Click(embankment.SpinNextRec)
        Assert.Equal(2S, DENSITY.Recline_count)
        Assert.Equal("12", embankment.Station1.Text)
        Assert.Equal("50", embankment.Plus1.Text)
        Assert.Equal("99.000", embankment.Ground1.Text)
        SecondStation(embankment, "13", "102", "98")
        Click(embankment.SpinFirstRec)
        Assert.Equal("SR 5 LT", DENSITY.REC002(1).Location)
        Assert.Equal("0.125", DENSITY.REC002(1).Surfthk)
        ' Recline is indexed by header, line and card. The second station's plus is read from card
        ' 1, and the ground elevations are read from card 2.
        Assert.Equal("50", DENSITY.Recline(1, 1, 1).P2_plus)
        Assert.Equal("99.000", DENSITY.Recline(1, 1, 2).P2_elevation)
        Assert.Equal("13", DENSITY.Recline(1, 2, 1).P2_sta)
        Assert.Equal("98.000", DENSITY.Recline(1, 2, 2).P2_elevation)
        ' The old recovery file is removed first, so its presence afterwards can only come from
        ' Return writing it.
        File.Delete("Recovery.rcv")
        embankment.Mnu_Return.PerformClick()
        Assert.True(embankment.IsDisposed)
        Assert.True(File.Exists("Recovery.rcv"))
    End Sub

    <Fact>
    Public Sub Next_Refuses_A_Line_Without_Two_Stations_And_A_Header_Without_Project()
        Dim embankment = OpenEmbankment()
        embankment.Station1.Text = "12"
        ' One station is not a line. The message is answered OK and the line count stays 1.
        Answering(Sub() Click(embankment.SpinNextRec), "OK")
        Assert.Equal(1S, DENSITY.Recline_count)
        ' With no project the header is not stored, and this step runs with no box answered.
        Click(embankment.SpinNextHeader)
        Assert.Equal(1S, DENSITY.Rec002_count)
        Header(embankment, "12345678901", "SR 5 LT")
        SecondStation(embankment, "12", "100", "99")
        ' With a project and a second station, Next Header stores the header and the count reaches
        ' 2; Station1 is expected to show 12.
        Click(embankment.SpinNextHeader)
        Assert.Equal(2S, DENSITY.Rec002_count)
        Assert.Equal("12", embankment.Station1.Text)
        Click(embankment.SpinPrevHeader)
        ' Back on header 1, Last Rec is expected to leave Recline_count and Label21 both at 2.
        Click(embankment.SpinLastRec)
        Assert.Equal(2S, DENSITY.Recline_count)
        Assert.Equal("2", embankment.Label21.Text)
        embankment.Mnu_Return.PerformClick()
    End Sub

    <Fact>
    Public Sub Copy_Previous_And_Delete_Header_And_Line()
        Dim embankment = OpenEmbankment()
        Header(embankment, "12345678901", "SR 5 LT")
        ' With no earlier header, Copy Previous is expected to leave the typed project and
        ' location in place.
        Click(embankment.Cmd_Copy_Prev)
        Assert.Equal("12345678901", embankment.Project1.Text)
        Assert.Equal("SR 5 LT", embankment.Location1.Text)
        SecondStation(embankment, "12", "100", "99")
        Click(embankment.SpinNextRec)
        SecondStation(embankment, "13", "101", "98")
        Click(embankment.SpinNextHeader)
        ' On header 2, Copy Previous brings header 1's project and location.
        Click(embankment.Cmd_Copy_Prev)
        Assert.Equal("12345678901", embankment.Project1.Text)
        Assert.Equal("SR 5 LT", embankment.Location1.Text)
        embankment.Location1.Text = "SR 5 RT"
        ' After the location is changed, going back stores header 2 with SR 5 RT.
        Click(embankment.SpinPrevHeader)
        Answering(Sub() embankment.Del_Embank_Rec.PerformClick(), "Yes")
        Assert.Equal("13", DENSITY.Recline(1, 1, 1).P2_sta)
        ' No keeps header 1. Yes moves header 2 into slot 1 and shows it on the form.
        Answering(Sub() embankment.Del_Embank_Header.PerformClick(), "No")
        Assert.Equal("SR 5 LT", DENSITY.REC002(1).Location)
        Answering(Sub() embankment.Del_Embank_Header.PerformClick(), "Yes")
        Assert.Equal("SR 5 RT", DENSITY.REC002(1).Location)
        Assert.Equal("SR 5 RT", embankment.Location1.Text)
        embankment.Mnu_Return.PerformClick()
    End Sub

    <Fact>
    Public Sub Enter_Moves_To_The_Next_Field()
        Dim embankment = OpenEmbankment()
        ' Enter is expected to carry focus from Pad4Thickness to UnderCut, then to Station1, then
        ' to Plus1.
        PressEnter(embankment.Pad4Thickness)
        Assert.True(embankment.UnderCut.Focused)
        PressEnter(embankment.UnderCut)
        Assert.True(embankment.Station1.Focused)
        PressEnter(embankment.Station1)
        Assert.True(embankment.Plus1.Focused)
        embankment.Mnu_Return.PerformClick()
    End Sub

    <Fact>
    Public Sub Prepare_Plots_Writes_A_Sheet_Per_Line()
        Dim embankment = OpenEmbankment()
        Header(embankment, "12345678901", "SR 5 LT")
        embankment.Station1.Text = "12"
        embankment.Proposed1.Text = "100"
        embankment.Ground1.Text = "98"
        SecondStation(embankment, "13", "101", "99")
        Click(embankment.SpinNextRec)
        SecondStation(embankment, "14", "102", "100")
        ' As for drainage, a start page of x stops the build and leaves no sheet listed.
        Answering(Sub() embankment.Mnu_Build_Ipf_Files.PerformClick(), "Select All", "Continue", "x|OK", "OK")
        Assert.Equal("", DENSITY.Selected_Plot_Files(1).IPF_Fname)
        ' With start page 3, the two lines become sheets 3 and 4. The second sheet's description
        ' carries its first station 13+00 and the location.
        Answering(Sub() embankment.Mnu_Build_Ipf_Files.PerformClick(), "Select All", "Continue", "3|OK", "Return")
        ' The sheets are written under TmpPath as EMB01001 and EMB01002.
        Assert.True(File.Exists(Path.Combine(DENSITY.TmpPath, "EMB01002.ipf")))
        Assert.Equal("EMB01001.ipf", DENSITY.Selected_Plot_Files(1).IPF_Fname)
        Assert.StartsWith("   4  13+00 | SR 5 LT", DENSITY.Selected_Plot_Files(2).IPF_Desc)
        embankment.Mnu_Return.PerformClick()
    End Sub

    <Fact>
    Public Sub Pads_Plot_Below_The_Layers_Above_Them()
        Program.NewFile()
        For card = 1 To 2
            DENSITY.Recline(1, 1, card) = New DENSITY.embank_line_record With {.P1_sta = "12", .P1_plus = "00", .P1_elevation = "100", .P2_sta = "13", .P2_plus = "00", .P2_elevation = "101",
                .P3_sta = "", .P4_sta = "", .P5_sta = "", .P6_sta = ""}
        Next
        DENSITY.REC002(1).Proj1 = "12345678901"
        ' A pad thickness with no label, base or subgrade still gives a sheet.
        DENSITY.REC002(1).Pad1thk = "0.5"
        ' The build runs on another thread, so one that never ends fails after 20 seconds instead
        ' of stalling the test; Wait returns False on timeout.
        Assert.True(Task.Run(Sub() IPF_Routines.ipf_embank(1, 1, 0)).Wait(20000))
        ' With no Pad 1, Pad 2 lies below the base.
        DENSITY.REC002(1).Pad1thk = ""
        DENSITY.REC002(1).Basethk = "1.0"
        DENSITY.REC002(1).Pad2lbl = "SHSG"
        DENSITY.REC002(1).Pad2thk = "0.5"
        ' This build runs on the test thread, and its sheet EMB01001 is then read back.
        IPF_Routines.ipf_embank(1, 1, 0)
        ' Each SYMBOL2 line is split at |; the first four characters of field 6 name the label,
        ' and field 2 is read as a number. Any label repeated among SYMBOL2 lines makes
        ' ToDictionary throw.
        Dim labels = File.ReadAllLines(Path.Combine(DENSITY.TmpPath, "EMB01001.ipf")).Where(Function(l) l.StartsWith("SYMBOL2")).ToDictionary(
            Function(l) l.Split("|"c)(6).Substring(0, 4), Function(l) CDbl(l.Split("|"c)(2)))
        ' Lying below is checked as SHSG having a smaller field 2 value than BASE.
        Assert.True(labels("SHSG") < labels("BASE"))
    End Sub
End Class
