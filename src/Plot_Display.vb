' Shows one selected plot sheet at a time in a window, and prints either that sheet or every
' selected sheet. All drawing goes through Plot_Print.Read_Ipf_File, which takes a Graphics plus a
' width and height, whether the target is the screen or a printer page. The current sheet index
' Plot_Print.Sel_This (1 to Sel_Max), the file name Ipf_Name and the screen Graphics gr live on
' Plot_Print and are shared by the load, paint, navigation and print handlers. Load must run
' before Paint, Next or Prev, because it creates gr.
Option Strict Off
Option Explicit On
Friend Class Plot_Display
	Inherits System.Windows.Forms.Form
	Private MyResult As System.Windows.Forms.DialogResult
	''' <summary>
	''' Printer page size for the page being printed; see Print_PrintPage for how the two values are
	''' ordered.
	''' </summary>
	Private Prt_Width As Integer
	Private Prt_Height As Integer
	''' <summary>
	''' True while printing every sheet; Print_PrintPage moves to the next sheet on each page and
	''' clears this on the last one.
	''' </summary>
	Private PrintAll_Flag As Boolean
	
	Private Sub Plot_Display_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' After this, gr is disposed and must not be used until another Load creates a new one.
		Plot_Print.gr.Dispose()
		Me.Dispose()
	End Sub
	Private Sub Plot_Display_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Centres the window on the primary screen; a 1920-wide screen and an 800-wide form give
		' Left = 560.
		Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
		Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
		
		Me.Text = "Plot of Sheet " & DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Desc
		Mnu_Prev.BackColor = System.Drawing.Color.LightGreen
		Mnu_Next.BackColor = System.Drawing.Color.LightGreen
		If Plot_Print.Sel_This = 1 Then 
			Mnu_Prev.Enabled = False
			Mnu_Prev.BackColor = System.Drawing.Color.Red
			Mnu_Next.BackColor = System.Drawing.Color.LightGreen
		End If 
		If Plot_Print.Sel_This = Plot_Print.Sel_Max Then 
			Mnu_Next.Enabled = False
			If Mnu_Prev.Enabled Then Mnu_Prev.BackColor = System.Drawing.Color.LightGreen
			Mnu_Next.BackColor = System.Drawing.Color.Red
		End If 
		' This Graphics is kept in Plot_Print.gr and reused by Paint, Next and Prev, and closing
		' the view disposes it.
		Plot_Print.gr = Me.CreateGraphics
		Call Plot_Print.Read_Ipf_File(Plot_Print.Ipf_Name, Plot_Print.gr, Me.ClientSize.Width, Me.ClientSize.Height)
	End Sub
	Public Sub Mnu_Exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Exit.Click
		' Marks the selection as cancelled before closing; Next and Prev set this flag back to
		' False.
		Plot_Print.Sel_Sheet_Cancel = True 
		Me.Close()
	End Sub
	Public Sub Mnu_Help_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Help.Click
		Help.ShowHelp(Dum1, DENSITY.HelpFile, HelpNavigator.TopicId, DENSITY.Help_TopicId)
	End Sub
	Public Sub Mnu_Next_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Next.Click
		Plot_Print.Sel_Sheet_Cancel = False 
		Plot_Print.Sel_This = Plot_Print.Sel_This + 1
		' Keeps the index within 1..Sel_Max even if the handler runs while already on the last
		' sheet.
		If Plot_Print.Sel_This > Plot_Print.Sel_Max Then Plot_Print.Sel_This = Plot_Print.Sel_Max
		Mnu_Next.Enabled = True 
		Mnu_Prev.Enabled = True 
		Mnu_Prev.BackColor = System.Drawing.Color.LightGreen
		Mnu_Next.BackColor = System.Drawing.Color.LightGreen
		If Plot_Print.Sel_This = Plot_Print.Sel_Max Then 
			Mnu_Next.Enabled = False
			Mnu_Prev.Enabled = True 
			Mnu_Next.BackColor = System.Drawing.Color.Red
			Mnu_Prev.BackColor = System.Drawing.Color.LightGreen
		End If 
		Plot_Print.Ipf_Name = DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Fname
		
		Me.Text = "Plot of Sheet " & DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Desc
		' Clears the old sheet first, or its lines would stay under the new drawing.
		Plot_Print.gr.Clear(System.Drawing.Color.LightGray)
		Call Plot_Print.Read_Ipf_File(Plot_Print.Ipf_Name, Plot_Print.gr, Me.ClientSize.Width, Me.ClientSize.Height)
	End Sub
	Public Sub Mnu_Prev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu_Prev.Click
		Plot_Print.Sel_Sheet_Cancel = False 
		Plot_Print.Sel_This = Plot_Print.Sel_This - 1
		If Plot_Print.Sel_This < 1 Then Plot_Print.Sel_This = 1
		Mnu_Next.Enabled = True 
		Mnu_Prev.Enabled = True 
		Mnu_Prev.BackColor = System.Drawing.Color.LightGreen
		Mnu_Next.BackColor = System.Drawing.Color.LightGreen
		If Plot_Print.Sel_This = 1 Then 
			Mnu_Next.Enabled = True 
			Mnu_Prev.Enabled = False
			Mnu_Prev.BackColor = System.Drawing.Color.Red
			Mnu_Next.BackColor = System.Drawing.Color.LightGreen
		End If 
		Plot_Print.Ipf_Name = DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Fname
		
		Me.Text = "Plot of Sheet " & DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Desc
		Plot_Print.gr.Clear(System.Drawing.Color.LightGray)
		Call Plot_Print.Read_Ipf_File(Plot_Print.Ipf_Name, Plot_Print.gr, Me.ClientSize.Width, Me.ClientSize.Height)
	End Sub
	
	
	
	Private Sub Plot_Display_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
		' Draws through the stored gr at the current client size rather than e.Graphics, so a
		' resized window is redrawn to its new size.
		Call Plot_Print.Read_Ipf_File(Plot_Print.Ipf_Name, Plot_Print.gr, Me.ClientSize.Width, Me.ClientSize.Height)
	End Sub

    Private Sub Mnu_Print_Current_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Print_Current.Click
        ' The dialog edits the shared document, so the chosen printer and page settings reach
        ' Print_PrintPage.
        Plot_Select.PrintDialog1.Document = DENSITY.PrtPlotDoc
        MyResult = Plot_Select.PrintDialog1.ShowDialog()
        If MyResult = DialogResult.Cancel Then Exit Sub
        Plot_Print.Prt_Plot_Flag = True
        PrintAll_Flag = False
        Plot_Print.Ipf_Name = DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Fname
        ' The handler added here is removed after Print; leaving it attached would make the next
        ' print run it twice for each page.
        DENSITY.PrtPlotDoc = PreparePrintDocument()
        DENSITY.PrtPlotDoc.Print()
        Plot_Print.Prt_Plot_Flag = False
        RemoveHandler DENSITY.PrtPlotDoc.PrintPage, AddressOf Print_PrintPage
    End Sub

    Private Sub Mnu_Print_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_Print_All.Click
        Plot_Select.PrintDialog1.Document = DENSITY.PrtPlotDoc
        MyResult = Plot_Select.PrintDialog1.ShowDialog()
        If MyResult = DialogResult.Cancel Then Exit Sub
        PrintAll_Flag = True
        Plot_Print.Prt_Plot_Flag = True
        ' Print_PrintPage adds one before each page, so starting from 0 makes the first printed
        ' page sheet 1; the sheet on screen is put back afterwards.
        Dim Shown_Sheet As Integer = Plot_Print.Sel_This
        Plot_Print.Sel_This = 0
        DENSITY.PrtPlotDoc = PreparePrintDocument()
        DENSITY.PrtPlotDoc.Print()
        Plot_Print.Prt_Plot_Flag = False
        PrintAll_Flag = False
        Plot_Print.Sel_This = Shown_Sheet
        ' Print_PrintPage left Ipf_Name on the last printed sheet, so the name is reset to match
        ' the sheet shown.
        Plot_Print.Ipf_Name = DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Fname
        RemoveHandler DENSITY.PrtPlotDoc.PrintPage, AddressOf Print_PrintPage
    End Sub
    ''' <summary>
    ''' Adds one more PrintPage handler on each call, so every call needs a matching RemoveHandler.
    ''' </summary>
    Private Function PreparePrintDocument() As System.Drawing.Printing.PrintDocument
        AddHandler DENSITY.PrtPlotDoc.PrintPage, AddressOf Print_PrintPage
        Return DENSITY.PrtPlotDoc
    End Function
    Private Sub Print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Landscape uses the full paper size and portrait the printable area; the call below
        ' passes Prt_Height as width. With a landscape PaperSize of 827 by 1169, it passes 1169
        ' wide and 827 high.
        If e.PageSettings.Landscape = True Then
            Prt_Height = e.PageSettings.PaperSize.Height
            Prt_Width = e.PageSettings.PaperSize.Width
        Else
            Prt_Width = CInt(e.PageSettings.PrintableArea.Height)
            Prt_Height = CInt(e.PageSettings.PrintableArea.Width)
            ' Mono leaves PrintableArea empty; the page's bounds then stand in for it.
            If Prt_Width = 0 Then Prt_Width = e.PageBounds.Height : Prt_Height = e.PageBounds.Width
        End If
        If PrintAll_Flag = True Then
            ' With Sel_Max = 3, the pages print sheets 1, 2 and 3; on sheet 3 the flag is cleared,
            ' which ends the job.
            Plot_Print.Sel_This = Plot_Print.Sel_This + 1
            Plot_Print.Ipf_Name = DENSITY.Selected_Plot_Files(Plot_Print.Sel_This).IPF_Fname
            If Plot_Print.Sel_This = Plot_Print.Sel_Max Then PrintAll_Flag = False
        End If
        Call Plot_Print.Read_Ipf_File(Plot_Print.Ipf_Name, e.Graphics, Prt_Height, Prt_Width)

        ' When printing only the current sheet, the flag is already False, so the job is exactly
        ' one page.
        If PrintAll_Flag = True Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    
End Class
