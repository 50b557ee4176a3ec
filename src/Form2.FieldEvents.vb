' Gives Form2's data-entry fields a shared focus behaviour. On GotFocus a field writes its
' guidance text into LongTip and turns LightCyan. On LostFocus it turns back to White. Its KeyDown
' handler moves focus to a fixed next field when Enter is pressed. Each Focus() call fires the
' current field's LostFocus and then the target's GotFocus, so one Enter press repaints both
' fields and swaps the tip. The six station rows are chained so that each row's Ground field hands
' on to the next row's Station field, and the Plus fields default to "00" when their row already
' has a Station value.
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The highlight set here lasts only until this field's LostFocus handler below sets it back to
    ''' White. Any new GotFocus highlight therefore needs a matching LostFocus reset, or the field
    ''' stays cyan after the user leaves it.
    ''' </summary>
    Private Sub Pad2Label_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad2Label.GotFocus
        Me.LongTip.Text = "Enter a Pad label for bar up to 4 characters. Examples include SHBS (Shoulder Base), SHSG (Shoulder Subgrade), etc."
        Pad2Label.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Uses the same tip and highlight as Pad2Label. The four-character limit in the tip is advice
    ''' only, because nothing in these handlers trims, checks or rejects a longer label.
    ''' </summary>
    Private Sub Pad3Label_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad3Label.GotFocus
        Me.LongTip.Text = "Enter a Pad label for bar up to 4 characters. Examples include SHBS (Shoulder Base), SHSG (Shoulder Subgrade), etc."
        Pad3Label.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' This is the last pad label. Its Enter handler below moves to Pad4Thickness, which runs this
    ''' field's LostFocus and then that field's GotFocus.
    ''' </summary>
    Private Sub Pad4Label_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad4Label.GotFocus
        Me.LongTip.Text = "Enter a Pad label for bar up to 4 characters. Examples include SHBS (Shoulder Base), SHSG (Shoulder Subgrade), etc."
        Pad4Label.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' All four pad thickness fields show the same short tip, so LongTip alone does not tell the
    ''' user which pad is active. Only the LightCyan highlight on the focused field does.
    ''' </summary>
    Private Sub Pad1Thickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad1Thickness.GotFocus
        Me.LongTip.Text = "Enter the pad thickness"
        Pad1Thickness.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' Reached by Enter from Pad2Label or by clicking or tabbing into the field. In every case the
    ''' tip and highlight are set here, because GotFocus fires whatever moved the focus.
    ''' </summary>
    Private Sub Pad2Thickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad2Thickness.GotFocus
        Me.LongTip.Text = "Enter the pad thickness"
        Pad2Thickness.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' Reached by Enter from Pad3Label. This field is painted the same way as the other thickness
    ''' fields.
    ''' </summary>
    Private Sub Pad3Thickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad3Thickness.GotFocus
        Me.LongTip.Text = "Enter the pad thickness"
        Pad3Thickness.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' This is the last pad thickness. Its Enter handler leaves the pad group for UnderCut rather
    ''' than another pad.
    ''' </summary>
    Private Sub Pad4Thickness_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad4Thickness.GotFocus
        Me.LongTip.Text = "Enter the pad thickness"
        Pad4Thickness.BackColor = Color.LightCyan
    End Sub


    ''' <summary>
    ''' All six Station fields show the same "first part" tip. The second part goes in the Plus
    ''' field of the same row, and Enter from any Station always moves to that row's Plus.
    ''' </summary>
    Private Sub Station1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station1.GotFocus
        Me.LongTip.Text = "Enter first part of station number."
        Station1.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' Row 2 of the station rows. It is reached by Enter from Ground1, which is how the Enter chain
    ''' wraps from one row to the next.
    ''' </summary>
    Private Sub Station2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station2.GotFocus
        Me.LongTip.Text = "Enter first part of station number."
        Station2.BackColor = Color.LightCyan
    End Sub
    Private Sub Station3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station3.GotFocus
        Me.LongTip.Text = "Enter first part of station number."
        Station3.BackColor = Color.LightCyan
    End Sub
    Private Sub Station4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station4.GotFocus
        Me.LongTip.Text = "Enter first part of station number."
        Station4.BackColor = Color.LightCyan
    End Sub
    Private Sub Station5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station5.GotFocus
        Me.LongTip.Text = "Enter first part of station number."
        Station5.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Row 6 is the last station row. Its Enter path runs Station6, Plus6, Proposed6 and then
    ''' Ground6.
    ''' </summary>
    Private Sub Station6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station6.GotFocus
        Me.LongTip.Text = "Enter first part of station number."
        Station6.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' Besides setting the tip and highlight, this handler may fill a default into Plus1 before the
    ''' user types. It runs on every focus change, by mouse, Tab or Enter, not only when arriving
    ''' from Station1.
    ''' </summary>
    Private Sub Plus1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus1.GotFocus
        ' Fills "00" only when Station1 has non-blank text and Plus1 is empty or only spaces. For
        ' example, Station1 "125" with an empty Plus1 gives "00", while an empty Station1 leaves
        ' Plus1 blank. Text already typed in Plus1 is never overwritten.
        If Station1.Text.Trim <> "" AndAlso Plus1.Text.Trim = "" Then Plus1.Text = "00"
        Me.LongTip.Text = "Enter second part of station number."
        Plus1.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Uses the same defaulting rule as Plus1, checked against Station2 only. Each Plus field looks
    ''' at its own row's Station, never another row's.
    ''' </summary>
    Private Sub Plus2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus2.GotFocus
        If Station2.Text.Trim <> "" AndAlso Plus2.Text.Trim = "" Then Plus2.Text = "00"
        Me.LongTip.Text = "Enter second part of station number."
        Plus2.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Row 3 applies the "00" default using Station3.
    ''' </summary>
    Private Sub Plus3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus3.GotFocus
        If Station3.Text.Trim <> "" AndAlso Plus3.Text.Trim = "" Then Plus3.Text = "00"
        Me.LongTip.Text = "Enter second part of station number."
        Plus3.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Row 4 applies the "00" default using Station4.
    ''' </summary>
    Private Sub Plus4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus4.GotFocus
        If Station4.Text.Trim <> "" AndAlso Plus4.Text.Trim = "" Then Plus4.Text = "00"
        Me.LongTip.Text = "Enter second part of station number."
        Plus4.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Row 5 applies the "00" default using Station5.
    ''' </summary>
    Private Sub Plus5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus5.GotFocus
        If Station5.Text.Trim <> "" AndAlso Plus5.Text.Trim = "" Then Plus5.Text = "00"
        Me.LongTip.Text = "Enter second part of station number."
        Plus5.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Row 6 applies the "00" default using Station6. Whitespace in Plus6 counts as empty and is
    ''' replaced by "00".
    ''' </summary>
    Private Sub Plus6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus6.GotFocus
        If Station6.Text.Trim <> "" AndAlso Plus6.Text.Trim = "" Then Plus6.Text = "00"
        Me.LongTip.Text = "Enter second part of station number."
        Plus6.BackColor = Color.LightCyan
    End Sub


    ''' <summary>
    ''' The six Proposed fields share one tip. It asks for the highest point of new construction,
    ''' while the Ground fields below ask for the lowest existing point, so the two form a pair for
    ''' each row.
    ''' </summary>
    Private Sub Proposed1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed1.GotFocus
        Me.LongTip.Text = "Enter the highest point of new construction between the 1:2 control line as Proposed finished grade elevation."
        Proposed1.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Proposed field for row 2, reached by Enter from Plus2.
    ''' </summary>
    Private Sub Proposed2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed2.GotFocus
        Me.LongTip.Text = "Enter the highest point of new construction between the 1:2 control line as Proposed finished grade elevation."
        Proposed2.BackColor = Color.LightCyan
    End Sub
    Private Sub Proposed3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed3.GotFocus
        Me.LongTip.Text = "Enter the highest point of new construction between the 1:2 control line as Proposed finished grade elevation."
        Proposed3.BackColor = Color.LightCyan
    End Sub
    Private Sub Proposed4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed4.GotFocus
        Me.LongTip.Text = "Enter the highest point of new construction between the 1:2 control line as Proposed finished grade elevation."
        Proposed4.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Proposed field for row 5, reached by Enter from Plus5.
    ''' </summary>
    Private Sub Proposed5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed5.GotFocus
        Me.LongTip.Text = "Enter the highest point of new construction between the 1:2 control line as Proposed finished grade elevation."
        Proposed5.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Proposed field for row 6, reached by Enter from Plus6.
    ''' </summary>
    Private Sub Proposed6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed6.GotFocus
        Me.LongTip.Text = "Enter the highest point of new construction between the 1:2 control line as Proposed finished grade elevation."
        Proposed6.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' The Ground fields close each station row. Enter from Ground1 to Ground5 moves on to the next
    ''' row's Station.
    ''' </summary>
    Private Sub Ground1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground1.GotFocus
        Me.LongTip.Text = "Enter the lowest point of the existing ground line between the 1:2 control line as Existing finished grade elevation."
        Ground1.BackColor = Color.LightCyan
    End Sub
    Private Sub Ground2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground2.GotFocus
        Me.LongTip.Text = "Enter the lowest point of the existing ground line between the 1:2 control line as Existing finished grade elevation."
        Ground2.BackColor = Color.LightCyan
    End Sub
    Private Sub Ground3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground3.GotFocus
        Me.LongTip.Text = "Enter the lowest point of the existing ground line between the 1:2 control line as Existing finished grade elevation."
        Ground3.BackColor = Color.LightCyan
    End Sub
    Private Sub Ground4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground4.GotFocus
        Me.LongTip.Text = "Enter the lowest point of the existing ground line between the 1:2 control line as Existing finished grade elevation."
        Ground4.BackColor = Color.LightCyan
    End Sub
    Private Sub Ground5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground5.GotFocus
        Me.LongTip.Text = "Enter the lowest point of the existing ground line between the 1:2 control line as Existing finished grade elevation."
        Ground5.BackColor = Color.LightCyan
    End Sub
    ''' <summary>
    ''' Ground6 belongs to the last row. No KeyDown handler for Ground6 appears alongside the others
    ''' here, so Enter there is not redirected by this chain.
    ''' </summary>
    Private Sub Ground6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground6.GotFocus
        Me.LongTip.Text = "Enter the lowest point of the existing ground line between the 1:2 control line as Existing finished grade elevation."
        Ground6.BackColor = Color.LightCyan
    End Sub

    Private Sub Project1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Project1.KeyDown
        ' The Enter order is set by these KeyDown handlers, not by TabIndex. It runs Project1,
        ' Surface_Thickness, BaseThickness, SubgradeThickness, Location1, then the pads as
        ' label then thickness, then UnderCut, then Station, Plus, Proposed and Ground for each of
        ' the six rows. To insert or reorder a field, change the target in the previous field's
        ' KeyDown. Tab still follows the designer's TabIndex, which this chain does not change.
        If e.KeyCode = Keys.Enter Then
            ' The Enter key is marked as handled before focus moves to the next field.
            e.Handled = True
            ' If Surface_Thickness cannot take focus, for example because it is disabled or
            ' hidden, Focus() returns False. The caret then stays in Project1 and no LostFocus
            ' fires.
            Surface_Thickness.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This reset runs however Project1 loses focus, whether by Enter, Tab or a mouse click
    ''' elsewhere.
    ''' </summary>
    Private Sub Project1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project1.LostFocus
        Project1.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' Enter on the surface layer thickness moves to the base layer thickness.
    ''' </summary>
    Private Sub Surface_Thickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Surface_Thickness.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            BaseThickness.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the surface thickness field to White when focus leaves it.
    ''' </summary>
    Private Sub Surface_Thickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Surface_Thickness.LostFocus
        Surface_Thickness.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Enter on the base layer moves to the subgrade layer, keeping the layers in top-down order.
    ''' </summary>
    Private Sub BaseThickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BaseThickness.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SubgradeThickness.Focus()
        End If
    End Sub
    Private Sub BaseThickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BaseThickness.LostFocus
        BaseThickness.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Enter here moves to Location1, as explained by the comment inside this handler.
    ''' </summary>
    Private Sub SubgradeThickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SubgradeThickness.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Location1 sits between the layer thicknesses and the pad group in the Enter
            ' order.
            Location1.Focus()
        End If

    End Sub
    Private Sub SubgradeThickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubgradeThickness.LostFocus
        SubgradeThickness.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' Location1 hands off to the first pad label, which starts the pad group.
    ''' </summary>
    Private Sub Location1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Location1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad1Label.Focus()
        End If
    End Sub
    Private Sub Location1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Location1.LostFocus
        Location1.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' Inside the pad group each pad is entered label first, then thickness.
    ''' </summary>
    Private Sub Pad1Label_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad1Label.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad1Thickness.Focus()
        End If
    End Sub

    Private Sub Pad1Label_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad1Label.LostFocus
        Pad1Label.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Moves from pad 2's label to pad 2's thickness, so the label and thickness of one pad are
    ''' filled together.
    ''' </summary>
    Private Sub Pad2Label_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad2Label.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad2Thickness.Focus()
        End If
    End Sub

    Private Sub Pad2Label_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad2Label.LostFocus
        Pad2Label.BackColor = Color.White
    End Sub

    Private Sub Pad3Label_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad3Label.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad3Thickness.Focus()
        End If
    End Sub

    Private Sub Pad3Label_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad3Label.LostFocus
        Pad3Label.BackColor = Color.White
    End Sub

    Private Sub Pad4Label_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad4Label.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad4Thickness.Focus()
        End If
    End Sub

    Private Sub Pad4Label_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad4Label.LostFocus
        Pad4Label.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' A pad's thickness hands off to the next pad's label. Enter therefore walks Pad1Label,
    ''' Pad1Thickness, Pad2Label and so on, rather than all labels and then all thicknesses.
    ''' </summary>
    Private Sub Pad1Thickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad1Thickness.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad2Label.Focus()
        End If

    End Sub

    Private Sub Pad1Thickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad1Thickness.LostFocus
        Pad1Thickness.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Pad 2 thickness moves on to pad 3 label.
    ''' </summary>
    Private Sub Pad2Thickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad2Thickness.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad3Label.Focus()
        End If

    End Sub

    Private Sub Pad2Thickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad2Thickness.LostFocus
        Pad2Thickness.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Pad 3 thickness moves on to pad 4 label.
    ''' </summary>
    Private Sub Pad3Thickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad3Thickness.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pad4Label.Focus()
        End If

    End Sub

    Private Sub Pad3Thickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad3Thickness.LostFocus
        Pad3Thickness.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Pad4Thickness is the exit from the pad group. Enter here goes to UnderCut, which then leads
    ''' into the station rows.
    ''' </summary>
    Private Sub Pad4Thickness_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pad4Thickness.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.UnderCut.Focus()
        End If

    End Sub

    Private Sub Pad4Thickness_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pad4Thickness.LostFocus
        Pad4Thickness.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' Plus hands off to the same row's Proposed elevation. A "00" filled in on Plus1's GotFocus is
    ''' kept if the user presses Enter without typing.
    ''' </summary>
    Private Sub Plus1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Plus1.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Proposed1.Focus()
        End If

    End Sub

    Private Sub Plus1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus1.LostFocus
        Plus1.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Plus2 moves to Proposed2, staying within row 2.
    ''' </summary>
    Private Sub Plus2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Plus2.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Proposed2.Focus()
        End If

    End Sub

    Private Sub Plus2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus2.LostFocus
        Plus2.BackColor = Color.White
    End Sub

    Private Sub Plus3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Plus3.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Proposed3.Focus()
        End If

    End Sub


    Private Sub Plus3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus3.LostFocus
        Plus3.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Plus4 moves to Proposed4, staying within row 4.
    ''' </summary>
    Private Sub Plus4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Plus4.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Proposed4.Focus()
        End If

    End Sub

    Private Sub Plus4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus4.LostFocus
        Plus4.BackColor = Color.White
    End Sub

    Private Sub Plus5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Plus5.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Proposed5.Focus()
        End If

    End Sub

    Private Sub Plus5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus5.LostFocus
        Plus5.BackColor = Color.White
    End Sub

    Private Sub Plus6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Plus6.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Proposed6.Focus()
        End If

    End Sub

    Private Sub Plus6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Plus6.LostFocus
        Plus6.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Proposed hands off to the same row's Ground, so each row's two elevations are entered back
    ''' to back.
    ''' </summary>
    Private Sub Proposed1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Proposed1.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Ground1.Focus()
        End If

    End Sub

    Private Sub Proposed1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed1.LostFocus
        Proposed1.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Proposed2 moves to Ground2.
    ''' </summary>
    Private Sub Proposed2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Proposed2.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Ground2.Focus()
        End If

    End Sub

    Private Sub Proposed2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed2.LostFocus
        Proposed2.BackColor = Color.White
    End Sub

    Private Sub Proposed3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Proposed3.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Ground3.Focus()
        End If

    End Sub

    Private Sub Proposed3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed3.LostFocus
        Proposed3.BackColor = Color.White
    End Sub

    Private Sub Proposed4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Proposed4.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Ground4.Focus()
        End If

    End Sub

    Private Sub Proposed4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed4.LostFocus
        Proposed4.BackColor = Color.White
    End Sub

    Private Sub Proposed5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Proposed5.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Ground5.Focus()
        End If

    End Sub

    Private Sub Proposed5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed5.LostFocus
        Proposed5.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Proposed6 moves to Ground6, the final field in the last row.
    ''' </summary>
    Private Sub Proposed6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Proposed6.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Ground6.Focus()
        End If

    End Sub

    Private Sub Proposed6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Proposed6.LostFocus
        Proposed6.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Focusing Plus1 runs its GotFocus, which puts "00" into Plus1 if Station1 now holds text and
    ''' Plus1 is still blank.
    ''' </summary>
    Private Sub Station1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Station1.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Plus1.Focus()
        End If

    End Sub

    Private Sub Station1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station1.LostFocus
        Station1.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Station2 moves to Plus2, which may fill "00" the same way.
    ''' </summary>
    Private Sub Station2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Station2.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Plus2.Focus()
        End If

    End Sub

    Private Sub Station2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station2.LostFocus
        Station2.BackColor = Color.White
    End Sub

    Private Sub Station3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Station3.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Plus3.Focus()
        End If

    End Sub

    Private Sub Station3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station3.LostFocus
        Station3.BackColor = Color.White
    End Sub

    Private Sub Station4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Station4.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Plus4.Focus()
        End If

    End Sub

    Private Sub Station4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station4.LostFocus
        Station4.BackColor = Color.White
    End Sub

    Private Sub Station5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Station5.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Plus5.Focus()
        End If

    End Sub

    Private Sub Station5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station5.LostFocus
        Station5.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Station6 moves to Plus6 on Enter, which may fill "00" for the last row.
    ''' </summary>
    Private Sub Station6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Station6.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Plus6.Focus()
        End If

    End Sub

    Private Sub Station6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Station6.LostFocus
        Station6.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' The row wraps here. Ground1 sends focus to Station2, not back into row 1, so Enter runs
    ''' through each row in turn.
    ''' </summary>
    Private Sub Ground1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ground1.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Station2.Focus()
        End If

    End Sub

    Private Sub Ground1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground1.LostFocus
        Ground1.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Row 2 ends here and row 3 starts at Station3.
    ''' </summary>
    Private Sub Ground2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ground2.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Station3.Focus()
        End If

    End Sub

    Private Sub Ground2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground2.LostFocus
        Ground2.BackColor = Color.White
    End Sub

    Private Sub Ground3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ground3.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Station4.Focus()
        End If

    End Sub

    Private Sub Ground3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground3.LostFocus
        Ground3.BackColor = Color.White
    End Sub

    Private Sub Ground4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ground4.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Station5.Focus()
        End If

    End Sub

    Private Sub Ground4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground4.LostFocus
        Ground4.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Ground5 sends focus to Station6, which starts the last row.
    ''' </summary>
    Private Sub Ground5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Ground5.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Station6.Focus()
        End If

    End Sub

    Private Sub Ground5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground5.LostFocus
        Ground5.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Ground6 loses its highlight here like every other field, even though Enter does not move
    ''' focus out of it.
    ''' </summary>
    Private Sub Ground6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ground6.LostFocus
        Ground6.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' UnderCut sits between the pad group and the station rows in the Enter order. It gets the
    ''' same LightCyan highlight as the other fields.
    ''' </summary>
    Private Sub UnderCut_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnderCut.GotFocus
        Me.LongTip.Text = "Enter Undercut Depth if required. This reserves romm under the embankment plot for removal of unsuitable material below the existing gound line."
        UnderCut.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' Enter on UnderCut starts the station rows at Station1. From there the chain runs Station,
    ''' Plus, Proposed and Ground for each of the six rows.
    ''' </summary>
    Private Sub UnderCut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles UnderCut.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Station1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets UnderCut to White when focus leaves it by any route.
    ''' </summary>
    Private Sub UnderCut_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnderCut.LostFocus
        UnderCut.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Opens the application's help at a fixed topic when the Help menu item is clicked.
    ''' </summary>
    Private Sub Mnu_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mnu_Help.Click
        ' My.Forms.Dum1 is passed as the parent window and DENSITY.HelpFile as the file. With
        ' HelpNavigator.TopicId, the "113" string is treated as a topic ID and not as a keyword or
        ' index entry.
        Help.ShowHelp(My.Forms.Dum1, DENSITY.HelpFile, HelpNavigator.TopicId, "113")
    End Sub
End Class
