' A dialog that lists plot descriptions from the shared Selected_Plot_Files array and lets the
' user view one plot or print one or all of them. Load_Listbox fills the list and records Sel_Max.
' The Display and Print buttons turn the first selected row into a 1-based index, Sel_This, and
' set Ipf_Name from it. Printing attaches Print_PrintPage to the shared PrtPlotDoc, prints, then
' detaches the handler. In print-all mode each page advances Sel_This until it reaches Sel_Max.
Option Strict Off
Option Explicit On

Friend Class Plot_Select
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the PrintDialog result; Cancel ends the print command before any flags are set.
    ''' </summary>
    Dim MyResult As DialogResult

    Private Prt_Width, Prt_Height As Integer    '** Printable paper size
    ''' <summary>
    ''' Set by Cmd_Printall and read on every page by Print_PrintPage, which clears it after the
    ''' last entry so HasMorePages turns False.
    ''' </summary>
    Private PrintAll_Flag As Boolean         'Flags that print all pages was selected
	
    Private Sub Cmd_Display_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Display.Click
        Dim Index As Integer

        ' -1 means nothing is selected. The loop turns the zero-based selection into a 1-based
        ' position, so selecting the first row gives Sel_This = 1, which is then used directly as
        ' the array index.
        Sel_This = -1   'Get the Index
        For Index = 1 To List1.Items.Count
            If List1.GetSelected(Index - 1) Then
                Sel_This = Index
                Exit For
            End If
        Next Index

        If Sel_This < 0 Then
            Exit Sub
        Else

            Ipf_Name = Selected_Plot_Files(Sel_This).IPF_Fname
            Plot_Display.ShowDialog()

        End If
    End Sub
	
    Private Sub Cmd_Exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Exit.Click
        List1.Items.Clear()
        Me.Close()
    End Sub
	
    Private Sub Cmd_Print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Print.Click
        Dim Index As Short
        '************************************************************
        PrintDialog1.Document = PrtPlotDoc

        ' The dialog is bound to PrtPlotDoc, so the printer and page settings chosen here apply to
        ' the document printed below.
        MyResult = PrintDialog1.ShowDialog

        If MyResult = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Prt_Plot_Flag = True         'Keeps multple forms from loading

        PrintAll_Flag = False
        For Index = 1 To List1.Items.Count
            If List1.GetSelected(Index - 1) Then
                Sel_This = Index
                Ipf_Name = Selected_Plot_Files(Sel_This).IPF_Fname
                ' PreparePrintDocument attaches the page handler and returns the same PrtPlotDoc.
                ' Because of Exit For, only the first selected row is printed.
                PrtPlotDoc = PreparePrintDocument()
                PrtPlotDoc.Print()
                Exit For
            End If
        Next Index

        Prt_Plot_Flag = False
        ' Detaching after each job stops the next PreparePrintDocument call from adding a second
        ' handler, which would draw every page twice.
        RemoveHandler PrtPlotDoc.PrintPage, AddressOf Print_PrintPage
    End Sub

    Private Sub Cmd_Printall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Printall.Click
        PrintDialog1.Document = PrtPlotDoc
        MyResult = PrintDialog1.ShowDialog
        If MyResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        PrintAll_Flag = True
        Prt_Plot_Flag = True
        ' Starts at 0 because Print_PrintPage increments before reading, so the first page prints
        ' entry 1.
        Sel_This = 0
        PrtPlotDoc = PreparePrintDocument()
        PrtPlotDoc.Print()
        Prt_Plot_Flag = False
        PrintAll_Flag = False
        RemoveHandler PrtPlotDoc.PrintPage, AddressOf Print_PrintPage
    End Sub
	
    Private Sub Plot_Select_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
	
    Private Sub Plot_Select_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen; for example, a 1920-pixel screen and a 400-pixel
        ' form give Left = 760.
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)

        Me.Text = Plot_Select_Title

        Load_Listbox()

        ' Clears any selection, then selects the first row if there is one, so Display and Print
        ' have a default.
        List1.SelectedIndex = -1
        If List1.Items.Count > 0 Then List1.SetSelected(0, True)
    End Sub

    Public Sub Mnu_Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Help.Click
        Help.ShowHelp(Dum1, HelpFile, HelpNavigator.TopicId, "107")
    End Sub
	
    Private Sub Load_Listbox()
        Dim Index As Integer

        List1.Items.Clear()
        ' Entries with blank descriptions are skipped. Sel_Max is the number of rows listed, and
        ' print-all uses it as the last index.
        For Index = 1 To Max_Drainage_Recs
            If Selected_Plot_Files(Index).IPF_Desc.Trim <> "" Then
                List1.Items.Add(Selected_Plot_Files(Index).IPF_Desc)
            End If
        Next Index
        Sel_Max = List1.Items.Count
    End Sub	

    '******************************************************
    Private Function PreparePrintDocument() As System.Drawing.Printing.PrintDocument
        AddHandler PrtPlotDoc.PrintPage, AddressOf Print_PrintPage
        PreparePrintDocument = PrtPlotDoc
    End Function
    ''' <summary>
    ''' Runs once per page while PrtPlotDoc prints. It works out the drawing size, picks the file
    ''' for this page, draws it, and decides whether another page follows.
    ''' </summary>
    Private Sub Print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '*** Adjust for orientation
        If e.PageSettings.Landscape Then
            ' In landscape the full paper size is used as it is. In portrait the printable area's
            ' height and width are swapped into width and height.
            Prt_Height = e.PageSettings.PaperSize.Height
            Prt_Width = e.PageSettings.PaperSize.Width
        Else
            Prt_Width = e.PageSettings.PrintableArea.Height
            Prt_Height = e.PageSettings.PrintableArea.Width
            ' Mono leaves PrintableArea empty; the page's bounds then stand in for it.
            If Prt_Width = 0 Then Prt_Width = e.PageBounds.Height : Prt_Height = e.PageBounds.Width
        End If

        If PrintAll_Flag Then
            Sel_This = Sel_This + 1
            Ipf_Name = Selected_Plot_Files(Sel_This).IPF_Fname
            ' With Sel_Max = 3, pages use Sel_This 1, 2 and 3. On the third page the flag is
            ' cleared, so exactly three pages print.
            If Sel_This >= Sel_Max Then PrintAll_Flag = False
        End If
        '*** Note we packed width and then height to match X,Y coordinates of screen ???
        Read_Ipf_File(Ipf_Name, e.Graphics, Prt_Height, Prt_Width)

        '*** Raise printer event if more pages to print
        If PrintAll_Flag Then
            ' True makes the document raise PrintPage again for the next entry.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
	
    ''' <summary>
    ''' Each button turns light cyan when it gains focus and light gray when it loses it, showing
    ''' which button has focus.
    ''' </summary>
    Private Sub Cmd_Display_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Display.GotFocus
        Cmd_Display.BackColor = System.Drawing.Color.LightCyan
    End Sub
	
	Private Sub Cmd_Display_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Display.LostFocus
		Cmd_Display.BackColor = System.Drawing.Color.LightGray
	End Sub
	
    Private Sub Cmd_Exit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Exit.GotFocus
        Cmd_Exit.BackColor = System.Drawing.Color.LightCyan
    End Sub
	
    Private Sub Cmd_Exit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Exit.LostFocus
        Cmd_Exit.BackColor = System.Drawing.Color.LightGray
    End Sub

    Private Sub Cmd_Print_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Print.GotFocus
        Cmd_Print.BackColor = System.Drawing.Color.LightCyan
    End Sub

    Private Sub Cmd_Print_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Print.LostFocus
        Cmd_Print.BackColor = System.Drawing.Color.LightGray
    End Sub

    Private Sub Cmd_Printall_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Printall.GotFocus
        Cmd_Printall.BackColor = System.Drawing.Color.LightCyan
    End Sub

    Private Sub Cmd_Printall_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Printall.LostFocus
        Cmd_Printall.BackColor = System.Drawing.Color.LightGray
    End Sub

End Class
