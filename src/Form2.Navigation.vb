Option Strict Off
Option Explicit On
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form
    Private Sub getprevious()
        If Recline_count > 1 Then
            ' Example: if the previous line has stations in P1 through P4 only, P6 and P5 are
            ' blank and P4's station, plus and elevations are copied. If all six stations are
            ' blank, the boxes are left unchanged.
            If Recline(Rec002_count, Recline_count - 1, 1).P6_sta.Trim <> "" Then
                Station1.Text = Recline(Rec002_count, Recline_count - 1, 1).P6_sta
                Plus1.Text = Recline(Rec002_count, Recline_count - 1, 1).P6_PLUS
                Proposed1.Text = Recline(Rec002_count, Recline_count - 1, 1).P6_elevation
                Ground1.Text = Recline(Rec002_count, Recline_count - 1, 2).P6_elevation
            ElseIf Recline(Rec002_count, Recline_count - 1, 1).P5_sta.Trim <> "" Then
                Station1.Text = Recline(Rec002_count, Recline_count - 1, 1).P5_sta
                Plus1.Text = Recline(Rec002_count, Recline_count - 1, 1).P5_PLUS
                Proposed1.Text = Recline(Rec002_count, Recline_count - 1, 1).P5_elevation
                Ground1.Text = Recline(Rec002_count, Recline_count - 1, 2).P5_elevation
            ElseIf Recline(Rec002_count, Recline_count - 1, 1).P4_sta.Trim <> "" Then
                Station1.Text = Recline(Rec002_count, Recline_count - 1, 1).P4_sta
                Plus1.Text = Recline(Rec002_count, Recline_count - 1, 1).P4_plus
                Proposed1.Text = Recline(Rec002_count, Recline_count - 1, 1).P4_elevation
                Ground1.Text = Recline(Rec002_count, Recline_count - 1, 2).P4_elevation
            ElseIf Recline(Rec002_count, Recline_count - 1, 1).P3_sta.Trim <> "" Then
                Station1.Text = Recline(Rec002_count, Recline_count - 1, 1).P3_sta
                Plus1.Text = Recline(Rec002_count, Recline_count - 1, 1).P3_plus
                Proposed1.Text = Recline(Rec002_count, Recline_count - 1, 1).P3_elevation
                Ground1.Text = Recline(Rec002_count, Recline_count - 1, 2).P3_elevation
            ElseIf Recline(Rec002_count, Recline_count - 1, 1).P2_sta.Trim <> "" Then
                Station1.Text = Recline(Rec002_count, Recline_count - 1, 1).P2_sta
                Plus1.Text = Recline(Rec002_count, Recline_count - 1, 1).P2_plus
                Proposed1.Text = Recline(Rec002_count, Recline_count - 1, 1).P2_elevation
                Ground1.Text = Recline(Rec002_count, Recline_count - 1, 2).P2_elevation
            ElseIf Recline(Rec002_count, Recline_count - 1, 1).P1_sta.Trim <> "" Then
                Station1.Text = Recline(Rec002_count, Recline_count - 1, 1).P1_sta
                Plus1.Text = Recline(Rec002_count, Recline_count - 1, 1).P1_plus
                Proposed1.Text = Recline(Rec002_count, Recline_count - 1, 1).P1_elevation
                Ground1.Text = Recline(Rec002_count, Recline_count - 1, 2).P1_elevation
            End If
        Else
            Dim ii As Short
            For ii = 2 To 50
                If Recline(Rec002_count - 1, ii, 1).P1_sta.Trim = "" Then
                    Dim ij As Short
                    ij = ii - 1
                    ' Same P6-to-P1 order as the first branch; Exit For runs only after a point
                    ' has been copied.
                    If Recline(Rec002_count - 1, ij, 1).P6_sta.Trim <> "" Then
                        Station1.Text = Recline(Rec002_count - 1, ij, 1).P6_sta
                        Plus1.Text = Recline(Rec002_count - 1, ij, 1).P6_PLUS
                        Proposed1.Text = Recline(Rec002_count - 1, ij, 1).P6_elevation
                        Ground1.Text = Recline(Rec002_count - 1, ij, 2).P6_elevation
                        Exit For
                    ElseIf Recline(Rec002_count - 1, ij, 1).P5_sta.Trim <> "" Then
                        Station1.Text = Recline(Rec002_count - 1, ij, 1).P5_sta
                        Plus1.Text = Recline(Rec002_count - 1, ij, 1).P5_PLUS
                        Proposed1.Text = Recline(Rec002_count - 1, ij, 1).P5_elevation
                        Ground1.Text = Recline(Rec002_count - 1, ij, 2).P5_elevation
                        Exit For
                    ElseIf Recline(Rec002_count - 1, ij, 1).P4_sta.Trim <> "" Then
                        Station1.Text = Recline(Rec002_count - 1, ij, 1).P4_sta
                        Plus1.Text = Recline(Rec002_count - 1, ij, 1).P4_plus
                        Proposed1.Text = Recline(Rec002_count - 1, ij, 1).P4_elevation
                        Ground1.Text = Recline(Rec002_count - 1, ij, 2).P4_elevation
                        Exit For
                    ElseIf Recline(Rec002_count - 1, ij, 1).P3_sta.Trim <> "" Then
                        Station1.Text = Recline(Rec002_count - 1, ij, 1).P3_sta
                        Plus1.Text = Recline(Rec002_count - 1, ij, 1).P3_plus
                        Proposed1.Text = Recline(Rec002_count - 1, ij, 1).P3_elevation
                        Ground1.Text = Recline(Rec002_count - 1, ij, 2).P3_elevation
                        Exit For
                    ElseIf Recline(Rec002_count - 1, ij, 1).P2_sta.Trim <> "" Then
                        Station1.Text = Recline(Rec002_count - 1, ij, 1).P2_sta
                        Plus1.Text = Recline(Rec002_count - 1, ij, 1).P2_plus
                        Proposed1.Text = Recline(Rec002_count - 1, ij, 1).P2_elevation
                        Ground1.Text = Recline(Rec002_count - 1, ij, 2).P2_elevation
                        Exit For
                    ElseIf Recline(Rec002_count - 1, ij, 1).P1_sta.Trim <> "" Then
                        Station1.Text = Recline(Rec002_count - 1, ij, 1).P1_sta
                        Plus1.Text = Recline(Rec002_count - 1, ij, 1).P1_plus
                        Proposed1.Text = Recline(Rec002_count - 1, ij, 1).P1_elevation
                        Ground1.Text = Recline(Rec002_count - 1, ij, 2).P1_elevation
                        Exit For
                    End If
                End If
            Next ii
        End If
    End Sub
    Private Sub SpinPrevRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinPrevRec.Click
        LongTip.Text = ""
        ' Saving must happen before the counter changes, because writescreen writes to whatever
        ' slot the counters name at call time; after the change the edits would land in the wrong
        ' line.
        Call writescreen(Rec002_count, Recline_count)
        If Recline_count > 1 Then
            Recline_count = Recline_count - 1
        End If
        Call populate_Screen(Rec002_count, Recline_count)
        Label21.Text = Recline_count.ToString("0")
    End Sub
    Private Sub SpinFirstRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinFirstRec.Click
        LongTip.Text = ""
        Call writescreen(Rec002_count, Recline_count)
        Recline_count = 1
        Call populate_Screen(Rec002_count, Recline_count)
        Label21.Text = Recline_count.ToString("0")
    End Sub
    Private Sub SpinPrevHeader_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinPrevHeader.Click
        LongTip.Text = ""
        Call writescreen(Rec002_count, Recline_count)
        ' Clamped so the header index never goes below 1.
        If Rec002_count > 1 Then
            Rec002_count = Rec002_count - 1
        End If
        Recline_count = 1
        Call populate_Screen(Rec002_count, Recline_count)
        Label20.Text = Rec002_count.ToString("0")
        Label21.Text = Recline_count.ToString("0")
    End Sub
    ''' <summary>
    ''' Advances one line only when the current line has a second station; otherwise it warns and
    ''' stays, then redisplays in either case.
    ''' </summary>
    Private Sub SpinNextRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinNextRec.Click
        LongTip.Text = ""
        ' At the last index of Recline's second dimension nothing is saved or moved; the message
        ' text states that bound as 250 records.
        If Recline_count = UBound(Recline, 2) Then
            LongTip.Text = "250 embankment records per header is the maximum for this program."
            MyResult = MessageBox.Show("250 embankment records per header is the maximum for this program.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Call writescreen(Rec002_count, Recline_count)
        ' The check reads the stored P2 station, not the text box, so if Station2 is blank
        ' writescreen skipped storing and an older stored value decides. Stored values are
        ' trimmed, so this is in effect a non-blank test; the second condition keeps Recline_count
        ' inside the array after the increment.
        If Recline(Rec002_count, Recline_count, 1).P2_sta > "    " And Recline_count < UBound(Recline, 2) Then
            Recline_count = Recline_count + 1
            Station2.Focus()
        Else
            MyResult = MessageBox.Show("At least 2 stations must be entered.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Call populate_Screen(Rec002_count, Recline_count)
        If Station1.Text.Trim = "" And (Recline_count > 1 Or Rec002_count > 1) Then
            Call getprevious()
        End If
        Label21.Text = Recline_count.ToString("0")
        Station2.Focus()
    End Sub
    ''' <summary>
    ''' Saves, then walks forward to the first line whose stored P2 station is blank, which is taken
    ''' as the first unfilled line of the current header.
    ''' </summary>
    Private Sub SpinLastRec_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinLastRec.Click
        LongTip.Text = ""
        If Recline_count = UBound(Recline, 2) Then
            LongTip.Text = "250 embankment records per header is the maximum for this program."
            MyResult = MessageBox.Show("250 embankment records per header is the maximum for this program.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Call writescreen(Rec002_count, Recline_count)
        If Recline(Rec002_count, Recline_count, 1).P2_sta.Trim <> "" And Recline_count < UBound(Recline, 2) Then
            Do While Recline(Rec002_count, Recline_count, 1).P2_sta.Trim <> "" And Recline_count < UBound(Recline, 2)
                Recline_count = Recline_count + 1
            Loop
            Station1.Focus()
        Else
            MyResult = MessageBox.Show("At least 2 stations must be entered.", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Call populate_Screen(Rec002_count, Recline_count)
        If Station1.Text.Trim = "" And (Recline_count > 1 Or Rec002_count > 1) Then
            Call getprevious()
        End If
        Label21.Text = Recline_count.ToString("0")
        Station1.Focus()
    End Sub
    Private Sub SpinNextHeader_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpinNextHeader.Click
        LongTip.Text = ""
        Call writescreen(Rec002_count, Recline_count)
        ' The header is only left when it has a project entry and a next slot exists in REC002;
        ' otherwise both counters stay as they were.
        If Project1.Text.Trim <> "" And Rec002_count < UBound(REC002, 1) Then
            Rec002_count = Rec002_count + 1
            Recline_count = 1
        End If
        Call populate_Screen(Rec002_count, Recline_count)
        If Station1.Text.Trim = "" And (Recline_count > 1 Or Rec002_count > 1) Then
            Call getprevious()
        End If
        Label20.Text = Rec002_count.ToString("0")
        Label21.Text = Recline_count.ToString("0")
        Project1.Focus()
    End Sub
    ''' <summary>
    ''' Copies the form into REC002(Index) and into the Recline slot (Index, index2). Header fields
    ''' are always saved; line data is saved only when Station2 has text, so a line with fewer than
    ''' two stations leaves the stored line as it was. Index and index2 are ByRef but never changed
    ''' here.
    ''' </summary>
    Private Sub writescreen(ByRef Index As Short, ByRef index2 As Short)
        REC002(Index).Proj1 = Project1.Text.Trim
        REC002(Index).Surfthk = Surface_Thickness.Text.Trim
        REC002(Index).Basethk = BaseThickness.Text.Trim
        REC002(Index).SUBGthk = SubgradeThickness.Text.Trim
        ' Location is stored untrimmed, unlike the other header fields.
        REC002(Index).Location = Location1.Text
        REC002(Index).Pad1lbl = Pad1Label.Text.Trim
        REC002(Index).Pad1thk = Pad1Thickness.Text.Trim
        REC002(Index).Pad2lbl = Pad2Label.Text.Trim
        REC002(Index).Pad2thk = Pad2Thickness.Text.Trim
        REC002(Index).Pad3lbl = Pad3Label.Text.Trim
        REC002(Index).Pad3thk = Pad3Thickness.Text.Trim
        REC002(Index).Pad4lbl = Pad4Label.Text.Trim
        REC002(Index).Pad4thk = Pad4Thickness.Text.Trim
        REC002(Index).Undercut = UnderCut.Text.Trim

        If Station2.Text.Trim = "" Then Return
        ' For each of the six points, layers 1 and 2 get the same station and plus; layer 1 takes
        ' the proposed elevation and layer 2 the ground elevation, which is how getprevious reads
        ' them back.
        Recline(Index, index2, 1).P1_sta = Station1.Text.Trim
        Recline(Index, index2, 1).P1_plus = Plus1.Text.Trim
        Recline(Index, index2, 1).P1_elevation = Proposed1.Text.Trim
        Recline(Index, index2, 2).P1_sta = Station1.Text.Trim
        Recline(Index, index2, 2).P1_plus = Plus1.Text.Trim
        Recline(Index, index2, 2).P1_elevation = Ground1.Text.Trim
        Recline(Index, index2, 1).P2_sta = Station2.Text.Trim
        Recline(Index, index2, 1).P2_plus = Plus2.Text.Trim
        Recline(Index, index2, 1).P2_elevation = Proposed2.Text.Trim
        Recline(Index, index2, 2).P2_sta = Station2.Text.Trim
        Recline(Index, index2, 2).P2_plus = Plus2.Text.Trim
        Recline(Index, index2, 2).P2_elevation = Ground2.Text.Trim
        Recline(Index, index2, 1).P3_sta = Station3.Text.Trim
        Recline(Index, index2, 1).P3_plus = Plus3.Text.Trim
        Recline(Index, index2, 1).P3_elevation = Proposed3.Text.Trim
        Recline(Index, index2, 2).P3_sta = Station3.Text.Trim
        Recline(Index, index2, 2).P3_plus = Plus3.Text.Trim
        Recline(Index, index2, 2).P3_elevation = Ground3.Text.Trim
        Recline(Index, index2, 1).P4_sta = Station4.Text.Trim
        Recline(Index, index2, 1).P4_plus = Plus4.Text.Trim
        Recline(Index, index2, 1).P4_elevation = Proposed4.Text.Trim
        Recline(Index, index2, 2).P4_sta = Station4.Text.Trim
        Recline(Index, index2, 2).P4_plus = Plus4.Text.Trim
        Recline(Index, index2, 2).P4_elevation = Ground4.Text.Trim
        Recline(Index, index2, 1).P5_sta = Station5.Text.Trim
        Recline(Index, index2, 1).P5_PLUS = Plus5.Text.Trim
        Recline(Index, index2, 1).P5_elevation = Proposed5.Text.Trim
        Recline(Index, index2, 2).P5_sta = Station5.Text.Trim
        Recline(Index, index2, 2).P5_PLUS = Plus5.Text.Trim
        Recline(Index, index2, 2).P5_elevation = Ground5.Text.Trim
        Recline(Index, index2, 1).P6_sta = Station6.Text.Trim
        Recline(Index, index2, 1).P6_PLUS = Plus6.Text.Trim
        Recline(Index, index2, 1).P6_elevation = Proposed6.Text.Trim
        Recline(Index, index2, 2).P6_sta = Station6.Text.Trim
        Recline(Index, index2, 2).P6_PLUS = Plus6.Text.Trim
        Recline(Index, index2, 2).P6_elevation = Ground6.Text.Trim
    End Sub
    ''' <summary>
    ''' Closing the form raises FormClosed, which disposes it.
    ''' </summary>
    Private Sub Mnu_Return_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Return.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Dispose runs however the form was closed, including through Mnu_Return.
    ''' </summary>
    Private Sub Form2_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Focused buttons turn light blue and go back to light gray on losing focus; the spin buttons
    ''' clear LongTip, while this one explains what it does.
    ''' </summary>
    Private Sub Cmd_Copy_Prev_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Copy_Prev.GotFocus
        Cmd_Copy_Prev.BackColor = Color.LightBlue
        LongTip.Text = "Click here to copy the header information from the previous header"
    End Sub
    Private Sub Cmd_Copy_Prev_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Copy_Prev.LostFocus
        Cmd_Copy_Prev.BackColor = Color.LightGray
    End Sub
    Private Sub SpinPrevHeader_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinPrevHeader.GotFocus
        SpinPrevHeader.BackColor = Color.LightBlue
        LongTip.Text = ""
    End Sub
    Private Sub SpinPrevHeader_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinPrevHeader.LostFocus
        SpinPrevHeader.BackColor = Color.LightGray
    End Sub
    Private Sub SpinNextHeader_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinNextHeader.GotFocus
        SpinNextHeader.BackColor = Color.LightBlue
        LongTip.Text = ""
    End Sub
    Private Sub SpinNextHeader_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinNextHeader.LostFocus
        SpinNextHeader.BackColor = Color.LightGray
    End Sub
    Private Sub SpinPrevRec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinPrevRec.GotFocus
        SpinPrevRec.BackColor = Color.LightBlue
        LongTip.Text = ""
    End Sub
    Private Sub SpinPrevRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinPrevRec.LostFocus
        SpinPrevRec.BackColor = Color.LightGray
    End Sub
    Private Sub SpinNextRec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinNextRec.GotFocus
        SpinNextRec.BackColor = Color.LightBlue
        LongTip.Text = ""
    End Sub
    Private Sub SpinNextRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinNextRec.LostFocus
        SpinNextRec.BackColor = Color.LightGray
    End Sub
    Private Sub SpinFirstRec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinFirstRec.GotFocus
        SpinFirstRec.BackColor = Color.LightBlue
        LongTip.Text = ""
    End Sub
    Private Sub SpinFirstRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinFirstRec.LostFocus
        SpinFirstRec.BackColor = Color.LightGray
    End Sub
    Private Sub SpinLastRec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinLastRec.GotFocus
        SpinLastRec.BackColor = Color.LightBlue
        LongTip.Text = ""
    End Sub
    Private Sub SpinLastRec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinLastRec.LostFocus
        SpinLastRec.BackColor = Color.LightGray
    End Sub
    ''' <summary>
    ''' Text fields turn light cyan on focus and put their entry hint in LongTip.
    ''' </summary>
    Private Sub Project1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project1.GotFocus
        LongTip.Text = "Enter the 11 digit FINANCIAL Project ID with no dashes."
        Project1.BackColor = Color.LightCyan
        ' Selecting all lets the user replace the existing project ID just by typing.
        Project1.SelectAll()
    End Sub
    Private Sub Surface_Thickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Surface_Thickness.GotFocus
        LongTip.Text = "Enter the Surface thickness (friction + structural course)."
        Surface_Thickness.BackColor = Color.LightCyan
    End Sub
    Private Sub BaseThickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BaseThickness.GotFocus
        ' The hint explains which base thickness to enter when the construction option is not
        ' known.
        LongTip.Text = "Enter the base thickness. If known, use the option being constructed. Otherwise, use limerock thickness."
        BaseThickness.BackColor = Color.LightCyan
    End Sub
    Private Sub SubgradeThickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubgradeThickness.GotFocus
        LongTip.Text = "Enter the Subgrade thickness (1.00 for unstabilized; see typical section for stabilized)."
        SubgradeThickness.BackColor = Color.LightCyan
    End Sub
    Private Sub Location1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location1.GotFocus
        ' The hint gives a 26-character limit for the location; writescreen stores Location1
        ' without trimming.
        LongTip.Text = "Enter a descriptive comment up to 26 characters. Include the Road Number and side of roadway."
        Location1.BackColor = Color.LightCyan
    End Sub
    Private Sub Pad1Label_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad1Label.GotFocus
        LongTip.Text = "Enter a Pad label for bar up to 4 characters. Examples include SHBS (Shoulder Base), SHSG (Shoulder Subgrade), etc."
        Pad1Label.BackColor = Color.LightCyan
    End Sub
End Class
