''' <summary>
''' Writes pipe-delimited plot-instruction files for two kinds of profile sheet: a drainage
''' structure section and an embankment layer section. Each routine builds a file name from its
''' record indexes, stores it in the shared IPF_Fname, and creates the file under TmpPath. It then
''' writes a header of PLOTS, PEN and label records, a grid, and the geometry, and closes the file.
''' Data values become page positions by turning each one into a fraction between two page-fraction
''' bounds and multiplying by the 14 or 8.5 page dimension. Both routines read shared record arrays
''' and settings (eng_or_met, Lift_Value, sub_units), which must be filled before either runs.
''' </summary>
Module IPF_Routines

    ''' <summary>
    ''' Writes the sheet for drainage record r001: length runs across the page and elevation runs up
    ''' it. It draws a box at each end for the two structures, the pipe outline between them, and a
    ''' dashed flow line when both flow-line elevations are given. pnum is printed as the page
    ''' number, and zero prints a blank to be filled in by hand. Both parameters are ByRef, but
    ''' neither is changed here.
    ''' </summary>
    Public Sub Ipf_Drain(ByRef r001 As Short, ByRef pnum As Short)
        Dim FN As String
        Dim nn As Integer
        Dim r As String
        Dim i As Double
        Dim j As Integer
        Dim t As Double
        Dim wt As Double
        Dim wd As Double
        Dim ymin As Double
        Dim YAxis_Intv As Double
        Dim ystart As Double
        Dim yend As Double
        Dim xmin As Double
        Dim xend As Double
        Dim XAxis_Intv As Double
        Dim xstart As Double
        Dim hsplot As Double
        Dim vsplot As Double
        Dim du1 As Double
        Dim du2 As Double
        Dim fs1 As Double
        Dim fs2 As Double
        Dim fb1 As Double
        Dim fb2 As Double
        Dim testval As String
        Dim vgrid As Integer
        Dim xmax As Double
        Dim pt As Integer
        Dim xcoord As Double
        Dim ycoord As Double


        ' *** This subroutine creates a  *.IPF output file with the 
        '     Drainage Structure  Sections ***

        FN = "DRAIN" & r001.ToString("000") & ".ipf"
        ' IPF_Fname is shared, so after this call it names this file; each record index gets its
        ' own three-digit name, and a repeat call for the same index overwrites it.
        IPF_Fname = FN
        nn = FreeFile()
        ' Adds the path separator only when TmpPath lacks one, so the file lands in the same
        ' folder either way.
        If TmpPath.EndsWith("\") Then
            FileOpen(nn, TmpPath & FN, OpenMode.Output)
        Else
            FileOpen(nn, TmpPath & "\" & FN, OpenMode.Output)
        End If


        ' The header sets a 14 by 8.5 plot area, and every coordinate below is scaled to those two
        ' sizes.
        r = "PLOTS |0.00|14.00|0.00|8.50|E|0|"

        PrintLine(nn, r)

        r = "PEN|  1|"
        PrintLine(nn, r)

        ' Write_Label receives r as its work buffer, so r holds no meaningful value after each
        ' call until it is reassigned.
        testval = "PELTELIN Project " & Drainage_Recs(r001).Proj1
        Write_Label(testval, 6.0, 8.25, 0.15, 0.0, r, nn)

        ' Any eng_or_met value other than "E" is treated as SI for every unit label and grid step
        ' in this routine.
        If eng_or_met = "E" Then
            testval = "Density - Drainage Structure - non SI"
        Else
            testval = "Density - Drainage Structure - SI"
        End If

        Write_Label(testval, 6.0, 8.0, 0.15, 0.0, r, nn)


        If eng_or_met = "E" Then
            testval = Drainage_Recs(r001).Length_str & " Feet of " & Drainage_Recs(r001).Pipe_size & " inch " & pipe_type(Str_2_Int(Drainage_Recs(r001).Pipe_type))
        Else
            testval = Drainage_Recs(r001).Length_str & " Meters of " & Drainage_Recs(r001).Pipe_size & " mm " & pipe_type(Str_2_Int(Drainage_Recs(r001).Pipe_type))
        End If
        Write_Label(testval, 6.0, 7.6, 0.15, 0.0, r, nn)

        testval = Drainage_Recs(r001).Remarks
        Write_Label(testval, 6.0, 7.4, 0.15, 0.0, r, nn)

        testval = "Plan Elevations Verified by ________"
        Write_Label(testval, 8.25, 0.25, 0.1, 0.0, r, nn)


        testval = "ZALRITO Ver " & Soft_ver
        Write_Label(testval, 12.0, 0.25, 0.1, 0.0, r, nn)


        ' Zero means no page number is known, so a fill-in blank is printed instead.
        If pnum = 0 Then
            testval = "Page ____"
        Else
            testval = "Page " & pnum.ToString("0")
        End If
        Write_Label(testval, 1.0, 8.25, 0.15, 0.0, r, nn)

        If eng_or_met = "E" Then
            testval = "Elevation(FT)"
        Else
            testval = "Elevation(M)"
        End If
        Write_Label(testval, 0.3, 0.5, 0.15, 0.0, r, nn)

        If eng_or_met = "E" Then
            testval = "Length(FT)"
        Else
            testval = "Length(M)"
        End If
        Write_Label(testval, 6.0, 0.5, 0.15, 0.0, r, nn)

        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        ' Records above this marker are header text; grid and geometry follow.
        PrintLine(nn, "*|END HEADERS|")

        '**** Set vertical parameters
        '      calculate top, bottom  and general setup values

        xmin = MaxVal(Drainage_Recs(r001).Top_of_str_1, Drainage_Recs(r001).Top_of_str_2)
        ' Despite its name, xmin ends up as the highest elevation on the plot, the top of the
        ' vertical axis, while xmax below becomes the lowest; the names are reversed relative to
        ' their meaning.
        fs1 = Str_2_Real(Drainage_Recs(r001).Fl_of_str_1)
        ' The pipe size is divided by sub_units before it is added to elevations. The wall
        ' thickness below gets the same division.
        wd = Str_2_Real(Drainage_Recs(r001).Pipe_size) / sub_units
        ' Ptindex is shared state: pipe type 1 maps to 1, type 3 maps to 2, and every other type
        ' maps to 0 for the wall thickness lookup.
        Ptindex = 0
        pt = Str_2_Int(Drainage_Recs(r001).Pipe_type)

        If pt = 1 Then Ptindex = 1
        If pt = 3 Then Ptindex = 2
        wt = Get_Wall_Thickness(Drainage_Recs(r001).Pipe_size, Ptindex) / sub_units


        ' The top of the plot is raised to at least each flow-line and bottom elevation plus pipe
        ' size and one wall, so the crown fits at both ends.
        xmin = MaxVal(fs1 + wd + wt, xmin)
        fs2 = Str_2_Real(Drainage_Recs(r001).Fl_of_str_2)
        xmin = MaxVal(fs2 + wd + wt, xmin)


        fb1 = Str_2_Real(Drainage_Recs(r001).BOTTOM_of_str_1)
        xmin = MaxVal(fb1 + wd + wt, xmin)


        fb2 = Str_2_Real(Drainage_Recs(r001).BOTTOM_of_str_2)
        xmin = MaxVal(fb2 + wd + wt, xmin)


        ' The bottom of the axis starts from the lower of the two structure bottoms, less one wall
        ' thickness, so the outline drawn below the invert stays on the plot.
        xmax = MinVal(Drainage_Recs(r001).BOTTOM_of_str_1, Drainage_Recs(r001).BOTTOM_of_str_2)
        xmax = xmax - Get_Wall_Thickness(Drainage_Recs(r001).Pipe_size, Ptindex) / sub_units

        ' Int floors after a margin is removed: bottoms of 100.4 and 101.2 with a 0.25 wall give
        ' 100.15, less 2 is 98.15, and Int gives 98 in English units.
        If eng_or_met = "E" Then
            xmax = Int(xmax - 2)
        Else
            xmax = Int(xmax - 0.6)
        End If


        ' With both structure tops blank there is no top elevation to fit, so extra headroom of 5
        ' (English) or 1.5 (SI) is added above the lift.
        If Drainage_Recs(r001).Top_of_str_1.Trim = "" And Drainage_Recs(r001).Top_of_str_2.Trim = "" Then
            If eng_or_met = "E" Then
                xmin = xmin + Lift_Value + 5.0
            Else
                xmin = xmin + Lift_Value + 1.5
            End If
        Else
            xmin = xmin + Lift_Value
        End If

        ' These are fractions of the page: ystart and yend bound the horizontal (length) axis on
        ' the 14 side, xstart and xend bound the vertical (elevation) axis on the 8.5 side.
        ystart = 0.1
        yend = 0.95
        xstart = 0.1
        xend = 0.8


        ' Cases are tested in order, so exactly 50 falls in the first case and gets 1. A negative
        ' length reaches Case Else and gets 10. CDec needs numeric text, so a blank or non-numeric
        ' length throws here.
        Select Case CDec(Drainage_Recs(r001).Length_str)
            Case 0 To 50
                vgrid = 1
            Case 50 To 200
                vgrid = 2
            Case 200 To 500
                vgrid = 5
            Case Else
                vgrid = 10
        End Select


        ' The length axis runs from ymin to XAxis_Intv, which leaves 5 (English) or 2 (SI) units
        ' on each side of the pipe for the structure boxes.
        If eng_or_met = "E" Then
            ymin = -5
            XAxis_Intv = CDec(Drainage_Recs(r001).Length_str) + 5

        Else
            ymin = -2
            XAxis_Intv = CDec(Drainage_Recs(r001).Length_str) + 2
        End If

        ' vsplot is the page fraction for one grid step of 5 or 2 length units. For example, a 100
        ' ft run covers -5 to 105, which is 22 steps, so vsplot is 0.85/22, about 0.0386, and 23
        ' lines are drawn.
        If eng_or_met = "E" Then
            vsplot = (yend - ystart) / ((XAxis_Intv - ymin) / 5.0)
        Else
            vsplot = (yend - ystart) / ((XAxis_Intv - ymin) / 2.0)
        End If
        ' hsplot is the page fraction for one Lift_Value of elevation. For example, a top of 106,
        ' a bottom of 98 and a lift of 0.5 give 16 steps of 0.04375 each.
        hsplot = (xend - xstart) / ((xmin - xmax) / Lift_Value)

        YAxis_Intv = ymin

        PrintLine(nn, "*|Begin grid Verticle|")

        ' Starting j at -1 means the first line, at ymin, is labeled only when vgrid is 1. With
        ' vgrid 2 the labels fall on 0, 10, 20 and so on, because the counter reaches 0 at the
        ' second line.
        j = -1
        For i = ystart To yend Step vsplot

            If j Mod vgrid = 0 Then
                r = "LINETYPE | 0|"
            Else
                r = "LINETYPE | 0|"
            End If

            PrintLine(nn, r)

            ' Each LINE record here carries a point count of 2, then the x values, then the y
            ' values. A vertical grid line keeps a fixed x of i times 14, and its y runs from
            ' xstart to xend times 8.5.
            r = "LINE | 2| 1| 0|  0|" & Format_Number(i * 14.0#, "0.00|", 7) & Format_Number(i * 14.0#, "0.00|", 7)
            r = r & Format_Number(xstart * 8.5, "0.00|", 7) & Format_Number(xend * 8.5, "0.00|", 7)


            PrintLine(nn, r)
            If j Mod vgrid = 0 Then

                testval = YAxis_Intv.ToString("0")
                ' The label is shifted 0.01 of the page width to the left of its line and set at a
                ' fixed height near the bottom edge.
                Write_Label(testval, (i - 0.01) * 14.0, 0.7, 0.1, 0.0, r, nn)
            End If

            ' YAxis_Intv advances on every line, labeled or not, so it always matches the line's
            ' length value.
            If eng_or_met = "E" Then
                YAxis_Intv = YAxis_Intv + 5.0
            Else
                YAxis_Intv = YAxis_Intv + 2.0
            End If
            j = j + 1
        Next

        PrintLine(nn, "*|Begin Grid Horizontal|")

        ' xcoord starts at the axis bottom and is advanced only on labeled lines, by two lifts,
        ' because only every other line is labeled.
        xcoord = xmax
        j = 0

        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        For i = xstart To xend Step hsplot
            j = j + 1
            r = "LINE | 2| 1| 0| 0|" & Format_Number(ystart * 14.0#, "0.00|", 7) & Format_Number(yend * 14.0#, "0.00|", 7)
            r = r & Format_Number(i * 8.5, "0.00|", 7) & Format_Number(i * 8.5, "0.00|", 7)

            PrintLine(nn, r)

            If j Mod 2 <> 0 Then
                ycoord = Math.Abs(xcoord)
                ' Values within 0.0002 of zero are forced to exactly 0 so that a tiny negative
                ' remainder from the repeated additions does not print as a signed zero.
                If ycoord < 0.0002 Then
                    ycoord = 0.0
                    testval = Format_Number(ycoord, "0.00", 7)
                Else
                    testval = Format_Number(xcoord, "0.00", 7)
                End If
                Write_Label(testval, 0.7, i * 8.5 + 0.06, 0.1, 0.0, r, nn)
                ' The same value is written at both the left and right edges of the grid.
                Write_Label(testval, 13.3, i * 8.5 + 0.06, 0.1, 0.0, r, nn)

                xcoord = xcoord + Lift_Value * 2
            End If

        Next

        ' Pipe type "6" (box culvert) skips both structure boxes but still labels each structure.
        If Drainage_Recs(r001).Pipe_type = "6" Then
            GoTo str1label
        End If

        ' A blank structure number skips the box and the label for that end.
        If Drainage_Recs(r001).Str_no_1.Trim = "" Then GoTo str2
        ' A top equal to the flow line, or a blank top, leaves nothing to draw, so only the label
        ' is written.
        If (Str_2_Real(Drainage_Recs(r001).Top_of_str_1) = Str_2_Real(Drainage_Recs(r001).Fl_of_str_1)) Or (Trim(Drainage_Recs(r001).Top_of_str_1) <= "") Then
            GoTo str1label
        End If

        PrintLine(nn, "*|str1 plot|")

        ' pt is the point count for the closed five-point outline that follows.
        pt = 5


        r = "LINEWIDTH | 7|"
        PrintLine(nn, r)
        r = "LINETYPE | 0|"
        PrintLine(nn, r)


        ' A length value v maps to 14 * ((v - ymin) / (XAxis_Intv - ymin) * 0.85 + 0.1). For a 100
        ' ft run, v = 0 gives about 1.94 and v = -2 gives about 1.72.
        du1 = 0.0
        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        ' The structure box is a closed path with x values 0, -2, -2, 0, 0 in length units and y
        ' values bottom, bottom, top, top, bottom. All five x values are appended before the five
        ' y values.
        r = "LINE | " & pt.ToString("0|") & "   1 | 0 | 5|" & du1.ToString("0.00|")
        du1 = -2

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = 0.0
        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")

        du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_1)

        ' An elevation e maps to 8.5 * ((e - xmax) / (xmin - xmax) * 0.7 + 0.1). With a 98 to 106
        ' axis, e = 100 gives about 2.34.
        du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).Top_of_str_1)

        du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_1)

        du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

        r = r & du1.ToString("0.00|")

        PrintLine(nn, r)

str1label:

        PrintLine(nn, "*|str1 label|")

        ' The label sits above the left edge of structure 1's box, at length -2, with "Str " on
        ' one line and the number just under it.
        du1 = -2

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)
        du2 = 7.15
        testval = "Str "
        Write_Label(testval, du1, du2, 0.1, 0.0, r, nn)

        du2 = 7.0
        testval = Drainage_Recs(r001).Str_no_1
        Write_Label(testval, du1, du2, 0.1, 0.0, r, nn)
str2:

        ' Box culverts have no structure 2 box either, but are still labeled.
        If Drainage_Recs(r001).Pipe_type = "6" Then GoTo str2label


        If Drainage_Recs(r001).Str_no_2.Trim = "" Then GoTo plotpipe

        ' This test mirrors structure 1's but compares with Val, which reads the leading number of
        ' each string.
        If Val(Drainage_Recs(r001).Top_of_str_2) = Val(Drainage_Recs(r001).Fl_of_str_2) Or (Trim(Drainage_Recs(r001).Top_of_str_2) <= "") Then
            GoTo str2label
        End If


        PrintLine(nn, "*|str2 plot|")

        pt = 5


        r = "LINEWIDTH | 7|"
        PrintLine(nn, r)
        r = "LINETYPE | 0|"
        PrintLine(nn, r)


        ' Structure 2's box mirrors structure 1's on the far side, covering length to length + 2
        ' with the same bottom, top, top, bottom order.
        du1 = Str_2_Real(Drainage_Recs(r001).Length_str)

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = "LINE |" & pt.ToString("0|") & " 1 | 0 | 5|" & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).Length_str) + 2

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).Length_str)

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_2)

        du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).Top_of_str_2)

        du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")
        du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_2)

        du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

        r = r & du1.ToString("0.00|")

        PrintLine(nn, r)

str2label:

        PrintLine(nn, "*|str2 label|")

        ' The label is placed at the pipe's far end, the left edge of structure 2's box.
        du1 = CDec(Drainage_Recs(r001).Length_str)

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)
        du2 = 7.15
        testval = "Str "
        Write_Label(testval, du1, du2, 0.1, 0.0, r, nn)

        du2 = 7.0
        testval = Drainage_Recs(r001).Str_no_2
        Write_Label(testval, du1, du2, 0.1, 0.0, r, nn)

plotpipe:

        ' The pipe outline is drawn in every case, including when both structure numbers are
        ' blank.
        PrintLine(nn, "*|plot pipe|")

        pt = 5
        r = "LINEWIDTH | 7|"
        PrintLine(nn, r)
        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        ' The x order is length, 0, 0, length, length, so the outline runs back along the bottom
        ' edge, up at the start, out along the top edge and down again to close.
        du1 = CDec(Drainage_Recs(r001).Length_str)
        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = "LINE  |" & pt.ToString("0|") & " 1| 0 | 5|" & du1.ToString("0.00|")

        du1 = 0.0
        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")


        du1 = CDec(Drainage_Recs(r001).Length_str)

        du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

        r = r & du1.ToString("0.00|")
        r = r & du1.ToString("0.00|")


        ' A zero or negative pipe size uses no wall thickness. The thickness here is looked up
        ' with the Pipe_type field itself, where the earlier lookup used Ptindex.
        If CDec(Drainage_Recs(r001).Pipe_size) > 0 Then
            t = Get_Wall_Thickness(Drainage_Recs(r001).Pipe_size, Drainage_Recs(r001).Pipe_type)
        Else
            t = 0
        End If


        ' A box culvert is outlined from the structure bottoms; other pipe types are outlined from
        ' the flow lines.
        If Drainage_Recs(r001).Pipe_type = "6" Then
            PrintLine(nn, "*|box culvert|")

            ' The y values go from the bottom at the far end, to the bottom at the start, to the
            ' bottom plus size plus wall at the start, to the same at the far end, and back to the
            ' far-end bottom, all less one wall below.
            du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_2) - t / sub_units

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_1) - t / sub_units
            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")

            du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_1) + (CDec(Drainage_Recs(r001).Pipe_size) + t) / sub_units
            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_2) + (CDec(Drainage_Recs(r001).Pipe_size) + t) / sub_units

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).BOTTOM_of_str_2) - t / sub_units

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")

            PrintLine(nn, r)

        Else
            ' The outline sits one wall thickness below each invert and pipe size plus one wall
            ' above it, so the pipe's outer edge is shown at both ends.
            du1 = CDec(Drainage_Recs(r001).Fl_of_str_2) - t / sub_units

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).Fl_of_str_1) - t / sub_units
            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")

            du1 = CDec(Drainage_Recs(r001).Fl_of_str_1) + (CDec(Drainage_Recs(r001).Pipe_size) + t) / sub_units
            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)

            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).Fl_of_str_2) + (CDec(Drainage_Recs(r001).Pipe_size) + t) / sub_units

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).Fl_of_str_2) - t / sub_units

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")


            PrintLine(nn, r)

        End If


        ' The flow line needs both invert elevations; when either is blank, no flow line and no
        ' legend text are written.
        If Drainage_Recs(r001).Fl_of_str_1.Trim <> "" And Drainage_Recs(r001).Fl_of_str_2.Trim <> "" Then

            PrintLine(nn, "*|flow line|")

            pt = 2

            r = "LINEWIDTH | 7|"
            PrintLine(nn, r)

            ' Line type 3 and pen 2 make the flow line dashed and distinct from the solid
            ' outlines, and the legend text below repeats that dash pattern.
            r = "LINETYPE | 3|"
            PrintLine(nn, r)
            PrintLine(nn, "PEN | 2 |")

            testval = "FlowLine - - - - -"
            Write_Label(testval, 1.0, 8.0, 0.15, 0.0, r, nn)


            du1 = 0.0

            du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

            ' A two-point line from length 0 at invert 1 to the full length at invert 2; both x
            ' values come before both y values.
            r = "LINE | 2 | 1 | 0 | 5|" & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).Length_str)


            du1 = 14.0 * ((du1 - ymin) / (XAxis_Intv - ymin) * (yend - ystart) + ystart)

            r = r & du1.ToString("0.00|")


            du1 = CDec(Drainage_Recs(r001).Fl_of_str_1)

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")
            du1 = CDec(Drainage_Recs(r001).Fl_of_str_2)

            du1 = 8.5 * ((du1 - xmax) / (xmin - xmax) * (xend - xstart) + xstart)
            r = r & du1.ToString("0.00|")


            PrintLine(nn, r)

        End If

        ' Resets the line width to 1 before the file is closed, so the wide setting used for the
        ' geometry does not end the file.
        r = "LINEWIDTH | 1|"

        PrintLine(nn, r)
        FileClose(nn)


    End Sub

    ''' <summary>
    ''' Writes the embankment sheet for record R002, cross-section line rline: station runs across
    ''' the page and elevation runs up it. It draws the proposed profile (set 1 of Recline) in pen 2
    ''' and the existing ground (set 2) dashed in pen 5. Below the grid it draws a stacked band for
    ''' the base, subgrade and up to four pads, each labeled with its thickness. The parameters are
    ''' ByRef but are not changed.
    ''' </summary>
    Public Sub ipf_embank(ByRef R002 As Short, ByRef rline As Short, ByRef pnum As Short)
        Dim FN As String
        Dim r As String
        Dim i As Double
        Dim j As Integer
        Dim nn As Integer
        Dim k As Double
        Dim ymin As Double
        Dim ystart As Double
        Dim yend As Double
        Dim xmin As Double
        Dim xendnew As Double
        Dim xstart As Double
        Dim hsplot As Double
        Dim vsplot As Double
        Dim xgrid As Double
        Dim fs1 As Double
        Dim fb1 As Double
        Dim fs2 As Double
        Dim fb2 As Double
        Dim pt As Integer
        Dim p As Integer
        Dim proposed_thickness, plot_pad As Double
        Dim undercut As Double
        Dim testval As String
        Dim du1 As Double
        Dim du2 As Double
        Dim ymax As Double
        Dim ypad As Double
        Dim ycoord As Double
        Dim t1, t2, t3, t4, t5 As Double
        Dim b1, b2, b3, b4, b5 As Double


        ' R002 takes two digits and rline three, so each record and line pair gets its own file,
        ' and a repeat overwrites it.
        FN = "EMB" & R002.ToString("00") & rline.ToString("000") & ".ipf"
        IPF_Fname = FN
        nn = FreeFile()
        If TmpPath.EndsWith("\") Then
            FileOpen(nn, TmpPath & FN, OpenMode.Output)
        Else
            FileOpen(nn, TmpPath & "\" & FN, OpenMode.Output)
        End If

        '*** PLOT THE pad s
        '**************************************************************

        r = "PLOTS |0.00 | 14.00 | 0.00 |8.50|E|0|"


        PrintLine(nn, r)

        r = "PEN | 1|"
        PrintLine(nn, r)

        testval = "PELTELIN Project " & REC002(R002).Proj1.Trim
        Write_Label(testval, 6.0, 8.25, 0.15, 0.0, r, nn)

        If eng_or_met = "E" Then
            testval = "Density - Embankment - non SI"
        Else
            testval = "Density - Embankment - SI"
        End If
        Write_Label(testval, 6.0, 8.0, 0.15, 0.0, r, nn)

        testval = REC002(R002).Location.Trim
        Write_Label(testval, 6.0, 7.75, 0.15, 0.0, r, nn)

        testval = "Plan Elevations Verified by ________"
        Write_Label(testval, 8.25, 0.25, 0.1, 0.0, r, nn)

        testval = "ZALRITO Ver " & Soft_ver
        Write_Label(testval, 12.0, 0.25, 0.1, 0.0, r, nn)


        If pnum = 0 Then
            testval = "Page ____"
        Else
            testval = "Page " & pnum
        End If
        Write_Label(testval, 1.0, 8.25, 0.15, 0.0, r, nn)


        ' The pen 2 and pen 5 legend entries match the pens used later for the proposed and
        ' existing lines.
        PrintLine(nn, "PEN | 2 |")
        testval = "Proposed ______"
        Write_Label(testval, 1.0, 8.0, 0.15, 0.0, r, nn)


        PrintLine(nn, "PEN | 5 |")
        testval = "Existing - - - -"
        Write_Label(testval, 1.0, 7.75, 0.15, 0.0, r, nn)

        PrintLine(nn, "PEN | 1 |")

        If eng_or_met = "E" Then
            testval = "Elevation(FT)"
        Else
            testval = "Elevation(M)"
        End If
        Write_Label(testval, 0.3, 0.5, 0.13, 0.0, r, nn)

        If eng_or_met = "E" Then
            testval = "Station(FT)"
        Else
            testval = "Station(M)"
        End If
        Write_Label(testval, 6.0, 0.5, 0.13, 0.0, r, nn)

        ' This marker ends the header block, as in the drainage sheet, though its text is spelled
        ' differently.
        PrintLine(nn, "*|End Hraders|")

        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        '**** Set vertical parameters
        '      calculate top, bottom  and general setup values

        undercut = 0.0
        ' Each present layer takes 0.05 of the page height from the elevation grid, and the layers
        ' are then drawn between yend and 0.8. Pads are counted by their label or thickness, base
        ' and subgrade by their thickness field. The surface adds thickness but no band. Six layers
        ' give at most 0.3.
        If REC002(R002).Pad1lbl.Trim <> "" Or Str_2_Real(REC002(R002).Pad1thk) > 0 Then
            undercut = undercut + 0.05
        End If

        If REC002(R002).Pad2lbl.Trim <> "" Or Str_2_Real(REC002(R002).Pad2thk) > 0 Then
            undercut = undercut + 0.05
        End If

        If REC002(R002).Pad3lbl.Trim <> "" Or Str_2_Real(REC002(R002).Pad3thk) > 0 Then
            undercut = undercut + 0.05
        End If

        If REC002(R002).Pad4lbl.Trim <> "" Or Str_2_Real(REC002(R002).Pad4thk) > 0 Then
            undercut = undercut + 0.05
        End If

        ' du2 sums the base, subgrade and surface thickness; the proposed profile is lowered by
        ' this amount for both the axis bottom and the drawn line. CDec needs numeric text in each
        ' non-blank field.
        du2 = 0.0
        If REC002(R002).Basethk.Trim <> "" Then
            undercut = undercut + 0.05
            du2 = du2 + CDec(REC002(R002).Basethk.Trim)
        End If

        If REC002(R002).SUBGthk.Trim <> "" Then
            undercut = undercut + 0.05
            du2 = du2 + CDec(REC002(R002).SUBGthk.Trim)
        End If

        If REC002(R002).Surfthk.Trim <> "" Then
            du2 = du2 + CDec(REC002(R002).Surfthk.Trim)
        End If

        ' A station is the sta value plus plus/100: for example, "12" and "50" give 12.5, which
        ' the grid labels later print as 12+50.
        xmin = Str_2_Real(Recline(R002, rline, 1).P1_sta) + Str_2_Real(Recline(R002, rline, 1).P1_plus) / 100.0
        xendnew = Str_2_Real(Recline(R002, rline, 1).P1_sta) + Str_2_Real(Recline(R002, rline, 1).P1_plus) / 100.0
        ' ymax becomes the bottom of the elevation axis and ymin the top; the names are reversed
        ' relative to their meaning, as in the drainage routine.
        fb1 = Str_2_Real(Recline(R002, rline, 1).P1_elevation) - du2
        du1 = Str_2_Real(Recline(R002, rline, 2).P1_elevation) - du2
        ymax = MinVal(du1.ToString, fb1.ToString)
        ymin = Str_2_Real(Recline(R002, rline, 1).P1_elevation)
        du1 = Str_2_Real(Recline(R002, rline, 2).P1_elevation)
        ymin = MaxVal(du1.ToString, ymin.ToString)
        ' p counts the profile points; each later point that is present raises it, and that
        ' point's elevations on both lines extend the axis range.
        p = 1
        ' A point is present when its proposed-line station is non-blank. Its existing-line
        ' counterpart is read at the same index without its own check.
        If Recline(R002, rline, 1).P2_sta.Trim <> "" And Recline(R002, rline, 1).P2_sta.Trim <> "" Then
            fs2 = Str_2_Real(Recline(R002, rline, 1).P2_sta)

            fb2 = Str_2_Real(Recline(R002, rline, 1).P2_plus) / 100
            ' xendnew grows to the largest station. xmin stays at point 1, so the points are
            ' expected in increasing station order.
            xendnew = MaxVal(fs2 + fb2.ToString, xendnew.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P2_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P2_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P2_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P2_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            p = 2
        End If

        If Recline(R002, rline, 1).P3_sta.Trim <> "" And Recline(R002, rline, 1).P3_sta.Trim <> "" Then
            fs2 = Str_2_Real(Recline(R002, rline, 1).P3_sta)

            fb2 = Str_2_Real(Recline(R002, rline, 1).P3_plus) / 100
            xendnew = MaxVal(fs2 + fb2.ToString, xendnew.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P3_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P3_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P3_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P3_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            p = 3
        End If


        If Recline(R002, rline, 1).P4_sta.Trim <> "" And Recline(R002, rline, 1).P4_sta.Trim <> "" Then
            fs2 = Str_2_Real(Recline(R002, rline, 1).P4_sta)

            fb2 = Str_2_Real(Recline(R002, rline, 1).P4_plus) / 100
            xendnew = MaxVal(fs2 + fb2.ToString, xendnew.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P4_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P4_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P4_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P4_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            p = 4
        End If


        If Recline(R002, rline, 1).P5_sta.Trim <> "" And Recline(R002, rline, 1).P5_sta.Trim <> "" Then
            fs2 = Str_2_Real(Recline(R002, rline, 1).P5_sta)

            fb2 = Str_2_Real(Recline(R002, rline, 1).P5_PLUS) / 100
            xendnew = MaxVal(fs2 + fb2.ToString, xendnew.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P5_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P5_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P5_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P5_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            p = 5
        End If

        If Recline(R002, rline, 1).P6_sta.Trim <> "" And Recline(R002, rline, 1).P6_sta.Trim <> "" Then
            fs2 = Str_2_Real(Recline(R002, rline, 1).P6_sta)

            fb2 = Str_2_Real(Recline(R002, rline, 1).P6_PLUS) / 100
            xendnew = MaxVal(fs2 + fb2.ToString, xendnew.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P6_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P6_elevation) - du2
            ymax = MinVal(fb2.ToString, ymax.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 1).P6_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            fb2 = Str_2_Real(Recline(R002, rline, 2).P6_elevation)
            ymin = MaxVal(fb2.ToString, ymin.ToString)
            p = 6


        End If

        ' The axis bottom is lowered further by the record's Undercut value, or by 0.3 when that
        ' value is zero, to leave room below the lowest point.
        ymax = ymax - Str_2_Real(REC002(R002).Undercut)

        If Str_2_Real(REC002(R002).Undercut) = 0.0 Then
            ymax = ymax - 0.3
        End If
        ymin = ymin + 1

        ' Fix truncates toward zero. For example, a lowest point of 98.5 with no undercut becomes
        ' 98.2, then Fix(97.2) = 97; a highest point of 104.5 plus 1 becomes Fix(105.5) = 105.
        ymax = Fix(ymax - 1.0)
        ymin = Fix(ymin)

        ' Rounds the start down and the end up to quarter stations: 12.4 becomes 12.25, and 13.1
        ' becomes Fix(53.4) * 0.25 = 13.25. An exact 13.0 still becomes 13.25.
        xmin = Fix(xmin / 0.25) * 0.25
        xendnew = Fix((xendnew + 0.25) / 0.25) * 0.25

        ' xgrid sets how many 0.05-station grid lines lie between labeled lines, chosen from the
        ' station span. Because the span is a multiple of 0.25, the gaps between the case ranges
        ' are never hit.
        If eng_or_met = "E" Then
            Select Case xendnew - xmin
                Case 0 To 2
                    xgrid = 5
                Case 2.01 To 5
                    xgrid = 10
                Case 5.01 To 10
                    xgrid = 20
                Case Else
                    xgrid = 20
            End Select
        Else
            Select Case xendnew - xmin
                Case 0 To 2
                    xgrid = 5
                Case 2.01 To 5
                    xgrid = 5
                Case 5.01 To 10
                    xgrid = 10
                Case Else
                    xgrid = 20
            End Select
        End If


        ' The station axis spans ypad to ystart (0.1 to 0.95 of 14). The elevation grid spans
        ' xstart to yend (0.1 to 0.8 - undercut of 8.5), leaving the strip up to 0.8 for the layer
        ' band.
        ystart = 0.95
        ypad = 0.1
        yend = 0.8 - undercut
        xstart = 0.1
        ' One vertical grid line is drawn per 0.05 of station value. A one-station span therefore
        ' gives 20 steps, each 0.0425 wide.
        hsplot = (ystart - ypad) / ((xendnew - xmin) / 0.05)

        ' One horizontal grid line is drawn per Lift_Value of elevation over the shortened
        ' elevation grid.
        vsplot = (yend - xstart) / ((ymin - ymax) / Lift_Value)


        k = xmin


        PrintLine(nn, "*|Y GRID|")
        j = 0
        ' A line whose count is a multiple of both 5 and xgrid gets width 2; since pt is 5 in both
        ' branches, every labeled line is heavy when xgrid is a multiple of 5.
        For i = ypad To ystart Step hsplot


            If eng_or_met = "E" Then
                pt = 5
            Else
                pt = 5
            End If
            If j Mod pt = 0 Then
                If j Mod xgrid = 0# Then
                    r = "LINETYPE | 0|"
                    PrintLine(nn, r)

                    r = "LINEWIDTH | 2|"
                    PrintLine(nn, r)

                Else
                    r = "LINETYPE | 0|"
                    PrintLine(nn, r)

                    r = "LINEWIDTH | 1|"
                    PrintLine(nn, r)
                End If
            Else
                r = "LINETYPE | 0|"
                PrintLine(nn, r)

                r = "LINEWIDTH | 1|"
                PrintLine(nn, r)
            End If

            ' Labeled lines end in 2 instead of 0 in their last header field, and they get a
            ' station label under them.
            If j Mod xgrid = 0# Then

                r = "LINE | 2 | 1 | 0 | 2|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((xstart * 8.5), "0.00|", 7) & Format_Number((yend * 8.5), "0.00|", 7)
                PrintLine(nn, r)
                ' The format "0+00" prints the station times 100 with a literal plus sign, so
                ' 12.25 prints as 12+25.
                testval = (k * 100.0).ToString("0+00|")
                Write_Label(testval, (i - 0.01) * 14.0, 0.7, 0.1, 0.0, r, nn)
                ' Labeled lines are xgrid lines apart, each 0.05 station wide, so the label value
                ' advances by xgrid/20: for example, 0.5 when xgrid is 10.
                k = k + xgrid / 20
            Else
                r = "LINE | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((xstart * 8.5), "0.00|", 7) & Format_Number((yend * 8.5), "0.00|", 7)
                PrintLine(nn, r)
            End If

            j = j + 1
        Next

        PrintLine(nn, "*|X GRID|")

        ' Elevation labels start at the axis bottom and advance two lifts per label, because only
        ' odd-numbered lines are labeled.
        ycoord = ymax

        j = 0

        r = "LINETYPE | 0|"
        PrintLine(nn, r)
        r = "LINEWIDTH | 1|"
        PrintLine(nn, r)


        For i = xstart To yend Step vsplot
            j = j + 1

            r = "LINE | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
            r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)
            PrintLine(nn, r)
            If j Mod 2 <> 0 Then
                testval = ycoord.ToString("0.00|")
                ' Each elevation label is written at both the left and right edges, just above its
                ' line.
                Write_Label(testval, 0.7, i * 8.5 + 0.06, 0.13, 0.0, r, nn)
                Write_Label(testval, 13.3, i * 8.5 + 0.06, 0.13, 0.0, r, nn)
                ycoord = ycoord + Lift_Value * 2
            End If
        Next


        '*** Plot out Proposed ***


        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        r = "LINEWIDTH | 7|"
        PrintLine(nn, r)

        PrintLine(nn, "*|Proposed Line|")

        r = "PEN | 2|"
        PrintLine(nn, r)

        ' The proposed line is one LINE record with p points, all x values first and then all y
        ' values, so the two loops below must cover the same point count.
        du1 = Str_2_Real(Recline(R002, rline, 1).P1_sta) + Str_2_Real(Recline(R002, rline, 1).P1_plus) / 100.0

        du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)

        r = "LINE |" & p.ToString("0|") & " 1 | 0 | 5|" & du1.ToString("0.00|")

        For pt = 2 To p

            Select Case pt
                Case 2
                    du1 = Str_2_Real(Recline(R002, rline, 1).P2_sta) + Str_2_Real(Recline(R002, rline, 1).P2_plus) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 3
                    du1 = Str_2_Real(Recline(R002, rline, 1).P3_sta) + Str_2_Real(Recline(R002, rline, 1).P3_plus) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 4
                    du1 = Str_2_Real(Recline(R002, rline, 1).P4_sta) + Str_2_Real(Recline(R002, rline, 1).P4_plus) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 5
                    du1 = Str_2_Real(Recline(R002, rline, 1).P5_sta) + Str_2_Real(Recline(R002, rline, 1).P5_PLUS) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 6
                    du1 = Str_2_Real(Recline(R002, rline, 1).P6_sta) + Str_2_Real(Recline(R002, rline, 1).P6_PLUS) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)


            End Select
        Next


        ' Proposed elevations are plotted lowered by du2, the same amount used for the axis
        ' bottom, so the drawn line stays within the axis.
        For pt = 1 To p
            Select Case pt
                Case 1
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 1).P1_elevation) - du2 - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 2
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 1).P2_elevation) - du2 - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 3
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 1).P3_elevation) - du2 - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 4
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 1).P4_elevation) - du2 - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 5
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 1).P5_elevation) - du2 - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 6
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 1).P6_elevation) - du2 - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
            End Select
        Next

        PrintLine(nn, r)


        '*** plot existing ***
        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        r = "LINEWIDTH | 2|"
        PrintLine(nn, r)

        PrintLine(nn, "*|Existing Line|")

        r = "PEN | 5|"
        PrintLine(nn, r)

        r = "LINETYPE | 3|"
        PrintLine(nn, r)

        ' The existing line takes its stations and elevations from set 2 but uses the point count
        ' p from set 1. It is drawn dashed (line type 3) in pen 5, without the du2 lowering.
        du1 = Str_2_Real(Recline(R002, rline, 2).P1_sta) + Str_2_Real(Recline(R002, rline, 2).P1_plus) / 100.0

        du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)

        r = "LINE | " & p.ToString("0|") & " 1 | 0 | 5|" & Format_Number(du1.ToString, "0.00|", 7)

        For pt = 2 To p

            Select Case pt
                Case 2
                    du1 = Str_2_Real(Recline(R002, rline, 2).P2_sta) + Str_2_Real(Recline(R002, rline, 2).P2_plus) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 3
                    du1 = Str_2_Real(Recline(R002, rline, 2).P3_sta) + Str_2_Real(Recline(R002, rline, 2).P3_plus) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 4
                    du1 = Str_2_Real(Recline(R002, rline, 2).P4_sta) + Str_2_Real(Recline(R002, rline, 2).P4_plus) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 5
                    du1 = Str_2_Real(Recline(R002, rline, 2).P5_sta) + Str_2_Real(Recline(R002, rline, 2).P5_PLUS) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 6
                    du1 = Str_2_Real(Recline(R002, rline, 2).P6_sta) + Str_2_Real(Recline(R002, rline, 2).P6_PLUS) / 100.0

                    du1 = 14.0 * ((du1 - xmin) / (xendnew - xmin) * (ystart - ypad) + ypad)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
            End Select
        Next


        For pt = 1 To p
            Select Case pt
                Case 1
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 2).P1_elevation) - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 2
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 2).P2_elevation) - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 3
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 2).P3_elevation) - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 4
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 2).P4_elevation) - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 5
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 2).P5_elevation) - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
                Case 6
                    du1 = 8.5 * ((Str_2_Real(Recline(R002, rline, 2).P6_elevation) - ymax) / (ymin - ymax) * (yend - xstart) + xstart)
                    r = r & Format_Number(du1.ToString, "0.00|", 7)
            End Select
        Next

        PrintLine(nn, r)
        ' Line width, pen and line type are reset before the layer band so that the band is drawn
        ' thin and solid in pen 1.
        r = "LINEWIDTH | 1|"

        PrintLine(nn, r)

        r = "PEN | 1|"
        PrintLine(nn, r)

        r = "LINETYPE | 0|"
        PrintLine(nn, r)

        '****  *** LOOP pad S   ***

        PrintLine(nn, "*|Pads Routines|")

        ' proposed_thickness sums the layer thicknesses plus n + 1 lifts, where n = undercut /
        ' 0.05 is the number of counted layers. This is the total the band height represents.
        proposed_thickness = Str_2_Real(REC002(R002).Basethk)
        proposed_thickness = proposed_thickness + Str_2_Real(REC002(R002).SUBGthk)

        proposed_thickness = proposed_thickness + Str_2_Real(REC002(R002).Pad1thk)
        proposed_thickness = proposed_thickness + Str_2_Real(REC002(R002).Pad2thk)
        proposed_thickness = proposed_thickness + Str_2_Real(REC002(R002).Pad3thk)
        proposed_thickness = proposed_thickness + Str_2_Real(REC002(R002).Pad4thk)
        proposed_thickness = proposed_thickness + (undercut / 0.05 + 1) * Lift_Value
        If proposed_thickness > 0 Then
            ' plot_pad is the page fraction for one lift. For example, base 0.5 and subgrade 1.0
            ' with a 0.5 lift give n = 2 and a total of 3.0, so plot_pad is 0.1/6, about 0.0167.
            plot_pad = undercut / (proposed_thickness / Lift_Value)
        Else
            plot_pad = 0.0
        End If

        ' The tops and bottoms start one pad above 0.8, so when a layer is absent the next layer's
        ' top, taken one pad lower, still lands at 0.8.
        fs1 = 0.8
        t1 = 0.8 + plot_pad
        t2 = 0.8 + plot_pad
        t3 = 0.8 + plot_pad
        t4 = 0.8 + plot_pad
        t5 = 0.8 + plot_pad
        fb1 = 0.8 + plot_pad

        b1 = 0.8 + plot_pad
        b2 = 0.8 + plot_pad
        b3 = 0.8 + plot_pad
        b4 = 0.8 + plot_pad
        b5 = 0.8 + plot_pad


        If Str_2_Real(REC002(R002).Basethk) > 0 Then

            fs1 = 0.8
            ' Each layer's height is its thickness over proposed_thickness times the band (0.8 -
            ' yend). In the example, the base runs from 0.8 down to about 0.7833.
            fb1 = fs1 - Str_2_Real(REC002(R002).Basethk) / proposed_thickness * (fs1 - yend)


            du1 = 0.0
            du2 = Str_2_Real(REC002(R002).Basethk)
            testval = "BASE " & Format_Number(REC002(R002).Basethk, "0.000", 5)
            ' The thickness label is centred vertically on the layer, near the left edge of the
            ' page.
            Write_Label2(testval, 0.28, (fs1 + fb1) / 2 * 8.5, 0.13, 0.0, r, nn)
            j = 0


            ' Vertical hatch lines repeat the station grid spacing inside the layer, from its
            ' bottom to its top.
            For i = ypad To ystart Step hsplot

                If j Mod 5 = 0 Then
                    r = "LINETYPE | 0|"
                Else
                    r = "LINETYPE | 0|"
                End If

                PrintLine(nn, r)

                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((fb1 * 8.5).ToString, "0.00|", 7) & Format_Number((fs1 * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)
                j = j + 1

            Next

            k = du1
            j = 0


            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            ' Lift lines every plot_pad up through the layer. This loop needs a positive step.
            ' plot_pad is positive only when undercut is, that is, when a pad label or thickness or
            ' the base or subgrade thickness field was non-blank, so every layer drawn has one.
            For i = fb1 To fs1 Step plot_pad

                j = j + 1
                r = "LINE | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

            Next

            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            ' A closing line across the full width at the layer's top edge.
            r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
            r = r & Format_Number((fs1 * 8.5).ToString, "0.00|", 7) & Format_Number((fs1 * 8.5).ToString, "0.00|", 7)

            PrintLine(nn, r)


        End If


        If Str_2_Real(REC002(R002).SUBGthk) > 0 Then

            ' Each following layer starts one lift gap below the bottom of the layer above. In the
            ' example the subgrade runs from about 0.7667 to 0.7333, still above yend of 0.7.
            t1 = fb1 - plot_pad
            b1 = t1 - Str_2_Real(REC002(R002).SUBGthk) / proposed_thickness * (fs1 - yend)


            du1 = 0.0
            du2 = Str_2_Real(REC002(R002).SUBGthk)

            j = 0
            testval = "SUBG " & Format_Number(REC002(R002).SUBGthk, "0.000", 5)
            Write_Label2(testval, 0.28, (t1 + b1) / 2 * 8.5, 0.13, 0.0, r, nn)

            For i = ypad To ystart Step hsplot

                If j Mod 5 = 0 Then
                    r = "LINETYPE | 0|"
                Else
                    r = "LINETYPE | 0|"
                End If

                PrintLine(nn, r)

                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((b1 * 8.5).ToString, "0.00|", 7) & Format_Number((t1 * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)
                j = j + 1

            Next

            k = du1
            j = 0

            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            For i = b1 To t1 Step plot_pad

                j = j + 1
                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

            Next
            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            r = "LINE   | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)

            r = r & Format_Number((t1 * 8.5).ToString, "0.00|", 7) & Format_Number((t1 * 8.5).ToString, "0.00|", 7)

            PrintLine(nn, r)


        Else
            ' With no subgrade, the first pad starts one gap below the base, or at 0.8 if there is
            ' no base either.
            b1 = fb1

        End If


        ' Pads are drawn in the same way as the subgrade, each taking its top from the bottom of
        ' the nearest drawn layer above.
        If Str_2_Real(REC002(R002).Pad1thk) > 0 Then


            t2 = b1 - plot_pad
            b2 = t2 - Str_2_Real(REC002(R002).Pad1thk) / proposed_thickness * (fs1 - yend)


            du1 = 0.0
            du2 = Str_2_Real(REC002(R002).Pad1thk)

            j = 0
            ' The pad label is padded to four characters so that the thickness values line up
            ' across layers.
            testval = REC002(R002).Pad1lbl.Trim.PadRight(4) & " " & Format_Number(REC002(R002).Pad1thk, "0.000", 5)
            Write_Label2(testval, 0.28, (t2 + b2) / 2 * 8.5, 0.13, 0.0, r, nn)

            For i = ypad To ystart Step hsplot


                If j Mod 5 = 0 Then
                    r = "LINETYPE | 0|"
                Else
                    r = "LINETYPE | 0|"
                End If


                PrintLine(nn, r)

                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((b2 * 8.5).ToString, "0.00|", 7) & Format_Number((t2 * 8.5).ToString, "0.00|", 7)


                PrintLine(nn, r)
                j = j + 1

            Next


            k = du1
            j = 0
            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            For i = b2 To t2 Step plot_pad

                j = j + 1
                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

            Next
            r = "LINETYPE | 0|"
            PrintLine(nn, r)


            r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)

            r = r & Format_Number((t2 * 8.5).ToString, "0.00|", 7) & Format_Number((t2 * 8.5).ToString, "0.00|", 7)

            PrintLine(nn, r)


        Else
            ' With no Pad 1, the next pad continues down from the layer above.
            b2 = b1
        End If

        ' Pad 2 follows the same pattern, one gap below the bottom carried down in b2.
        If Str_2_Real(REC002(R002).Pad2thk) > 0 Then
            t3 = b2 - plot_pad
            b3 = t3 - Str_2_Real(REC002(R002).Pad2thk) / proposed_thickness * (fs1 - yend)


            du1 = 0.0
            du2 = Str_2_Real(REC002(R002).Pad2thk)

            j = 0
            testval = REC002(R002).Pad2lbl.Trim.PadRight(4) & " " & Format_Number(REC002(R002).Pad2thk, "0.000", 5)
            Write_Label2(testval, 0.28, (t3 + b3) / 2 * 8.5, 0.13, 0.0, r, nn)

            For i = ypad To ystart Step hsplot


                If j Mod 5 = 0 Then

                    r = "LINETYPE | 0|"

                Else

                    r = "LINETYPE | 0|"
                End If


                PrintLine(nn, r)


                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((b3 * 8.5).ToString, "0.00|", 7) & Format_Number((t3 * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

                j = j + 1

            Next


            k = du1
            j = 0
            r = "LINETYPE | 0|"
            PrintLine(nn, r)
            For i = b3 To t3 Step plot_pad

                j = j + 1
                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)

                r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)


            Next

            r = "LINETYPE | 0|"
            PrintLine(nn, r)


            r = "LINE   | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)

            r = r & Format_Number((t3 * 8.5).ToString, "0.00|", 7) & Format_Number((t3 * 8.5).ToString, "0.00|", 7)

            PrintLine(nn, r)
        Else
            ' With no Pad 2, the next pad continues down from the layer above.
            b3 = b2
        End If

        ' Pad 3 follows the same pattern. Its label's thickness is formatted with width 4, where
        ' the other layers use 5.
        If Str_2_Real(REC002(R002).Pad3thk) > 0 Then
            t4 = b3 - plot_pad
            b4 = t4 - Str_2_Real(REC002(R002).Pad3thk) / proposed_thickness * (fs1 - yend)


            du1 = 0.0
            du2 = Str_2_Real(REC002(R002).Pad2thk)

            j = 0
            testval = REC002(R002).Pad3lbl.Trim.PadRight(4) & " " & Format_Number(REC002(R002).Pad3thk, "0.000", 4)
            Write_Label2(testval, 0.28, (t4 + b4) / 2 * 8.5, 0.13, 0.0, r, nn)


            For i = ypad To ystart Step hsplot


                If j Mod 5 = 0 Then
                    r = "LINETYPE | 0|"
                Else

                    r = "LINETYPE | 0|"
                End If


                PrintLine(nn, r)


                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((b4 * 8.5).ToString, "0.00|", 7) & Format_Number((t4 * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

                j = j + 1

            Next

            k = du1
            j = 0
            r = "LINETYPE | 0|"
            PrintLine(nn, r)
            For i = b4 To t4 Step plot_pad

                j = j + 1
                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)

                r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

            Next

            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            r = "LINE   | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
            r = r & Format_Number((t4 * 8.5).ToString, "0.00|", 7) & Format_Number((t4 * 8.5).ToString, "0.00|", 7)

            PrintLine(nn, r)
        Else
            ' With no Pad 3, the next pad continues down from the layer above.
            b4 = b3
        End If

        ' Pad 4 is the last layer, and its bottom b5 is not passed on to anything.
        If Str_2_Real(REC002(R002).Pad4thk) > 0 Then
            t5 = b4 - plot_pad
            b5 = t5 - Str_2_Real(REC002(R002).Pad4thk) / proposed_thickness * (fs1 - yend)


            du1 = 0.0
            du2 = Str_2_Real(REC002(R002).Pad2thk)

            j = 0
            testval = REC002(R002).Pad4lbl.Trim.PadRight(4) & " " & Format_Number(REC002(R002).Pad4thk, "0.000", 5)
            Write_Label2(testval, 0.28, (t5 + b5) / 2 * 8.5, 0.13, 0.0, r, nn)

            For i = ypad To ystart Step hsplot


                If j Mod 5 = 0 Then
                    r = "LINETYPE | 0|"
                Else
                    r = "LINETYPE | 0|"

                End If

                PrintLine(nn, r)

                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((i * 14.0).ToString, "0.00|", 7) & Format_Number((i * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((b5 * 8.5).ToString, "0.00|", 7) & Format_Number((t5 * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

                j = j + 1

            Next
            k = du1
            j = 0
            r = "LINETYPE | 0|"
            PrintLine(nn, r)

            For i = b5 To t5 Step plot_pad

                j = j + 1
                r = "LINE  | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
                r = r & Format_Number((i * 8.5).ToString, "0.00|", 7) & Format_Number((i * 8.5).ToString, "0.00|", 7)

                PrintLine(nn, r)

            Next

            r = "LINETYPE | 0|"
            PrintLine(nn, r)


            r = "LINE    | 2 | 1 | 0 | 0|" & Format_Number((ypad * 14.0).ToString, "0.00|", 7) & Format_Number((ystart * 14.0).ToString, "0.00|", 7)
            r = r & Format_Number((t5 * 8.5).ToString, "0.00|", 7) & Format_Number((t5 * 8.5).ToString, "0.00|", 7)

            PrintLine(nn, r)


        End If


        ' With no argument, FileClose closes every file opened through FileOpen, which includes
        ' nn.
        FileClose()

    End Sub


End Module
