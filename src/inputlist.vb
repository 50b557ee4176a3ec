''' <summary>
''' Shows a dialog listing the non-blank IPF_Files descriptions so the user can pick some, marks the
''' chosen entries through IPF_Selected, and reports the outcome in InputList_Cancel. Load fills the
''' list and presumes cancellation; Continue clears that flag and closes only when at least one item
''' is picked, while Cancel sets it and closes.
''' </summary>
Friend Class inputlist
    Inherits System.Windows.Forms.Form

	Private MyResult As DialogResult
	
	Private Sub Cmd_Continue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Continue.Click
        InputList_Cancel = False
        Dim w_selected As Integer = 0
        ' List positions are zero-based while IPF_Files is indexed from 1, so list item 0 maps to
        ' IPF_Files(1).
        For iw = 1 To ListBox1.Items.Count
            If ListBox1.GetSelected(iw - 1) Then
                w_selected = w_selected + 1
                IPF_Files(iw).IPF_Selected = True
            End If
        Next
        ' With nothing selected the form stays open so the user can choose again or cancel.
        If w_selected = 0 Then
            MyResult = MessageBox.Show("MUST SELECT AT LEAST ONE ITEM", "NO ITEMS SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Else
            Me.Close()
        End If
    End Sub
	
	Private Sub Cmd_Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Cancel.Click
        InputList_Cancel = True
        Me.Close()
    End Sub
	
	Private Sub Cmd_SelectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_SelectAll.Click
        For iw = 1 To ListBox1.Items.Count

            ListBox1.SetSelected(iw - 1, True)

        Next
    End Sub
	
	Private Sub inputlist_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
	
	Private Sub inputlist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        centerform(Me) ' center form on screen
        Label1.Text = InputList_Title ' input list title
        ' Defaults to cancelled; only Continue clears it.
        InputList_Cancel = True

        ListBox1.Items.Clear()
        For iw = 1 To Max_Drainage_Recs
            If IPF_Files(iw).IPF_Desc.Trim <> "" Then ListBox1.Items.Add(IPF_Files(iw).IPF_Desc)
        Next
    End Sub
End Class
