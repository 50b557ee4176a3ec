Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' The plot list (Plot_Select) and plot view (Plot_Display) on sheets that Prepare Plots writes.
''' </summary>
<Collection("Forms")>
Public Class PlotTests

    ' Writes two drainage sheets and lists them, as Prepare Plots does.
    Private Shared Sub WriteSheets()
        ' The program is started and the arrays cleared, and descriptions 0 to 250 are emptied, so
        ' only the two sheets written here carry a description.
        Program.Start()
        DENSITY.INIT_arrays()
        For i = 0 To 250
            DENSITY.Selected_Plot_Files(i).IPF_Desc = ""
        Next
        For r As Short = 1 To 2
            DENSITY.Drainage_Recs(r) = New DENSITY.density_record With {.Proj1 = "1234567890" & r, .Str_no_1 = "S" & r, .Top_of_str_1 = "105", .Fl_of_str_1 = "100",
                .BOTTOM_of_str_1 = "99.25", .Str_no_2 = "T" & r, .Top_of_str_2 = "106", .Fl_of_str_2 = "101", .BOTTOM_of_str_2 = "100.25",
                .Length_str = "50", .Pipe_size = "24", .Pipe_type = "1", .Remarks = "Sheet " & r}
            ' Ipf_Drain(r, r) leaves the sheet's file name in DENSITY.IPF_Fname, which is copied
            ' into the list before the next call overwrites it.
            IPF_Routines.Ipf_Drain(r, r)
            DENSITY.Selected_Plot_Files(r).IPF_Fname = DENSITY.IPF_Fname
            DENSITY.Selected_Plot_Files(r).IPF_Desc = "   " & r & "S" & r
        Next
    End Sub

    <Fact>
    Public Sub Read_Ipf_File_Draws_The_Sheet()
        WriteSheets()
        ' DRAIN001 is drawn on a white 1100 by 850 bitmap.
        Using sheet As New Bitmap(1100, 850), gr = Graphics.FromImage(sheet)
            gr.Clear(Color.White)
            Plot_Print.Read_Ipf_File("DRAIN001.ipf", gr, sheet.Width, sheet.Height)
            Dim inked = 0
            ' Every second pixel each way is sampled, 550 × 425 = 233750 in all. The dark count
            ' must be at least 500 and at most 1100 × 850 \ 20 = 46750, about a fifth of the
            ' samples, so the sheet is neither blank nor inked over.
            For x = 0 To sheet.Width - 1 Step 2
                For y = 0 To sheet.Height - 1 Step 2
                    If sheet.GetPixel(x, y).GetBrightness() < 0.5 Then inked += 1
                Next
            Next
            Assert.InRange(inked, 500, sheet.Width * sheet.Height \ 20)
        End Using
    End Sub

    <Fact>
    Public Sub Print_All_Prints_Every_Listed_Sheet()
        WriteSheets()
        Dim pages = 0
        Dim count As PrintPageEventHandler = Sub(s, e) pages += 1
        ' NoPrinter keeps the pages off any real printer, and the handler counts the PrintPage
        ' calls.
        DENSITY.PrtPlotDoc.PrintController = New NoPrinter()
        AddHandler DENSITY.PrtPlotDoc.PrintPage, count
        Dim list = Global.ZalriTo.My.MyProject.Forms.Plot_Select
        list.Show()
        Try
            Answering(Sub() list.Cmd_Printall.PerformClick(), "OK")
            ' Print All prints both listed sheets, and Print adds one more, for the first sheet.
            Assert.Equal(2, pages)
            Answering(Sub() list.Cmd_Print.PerformClick(), "OK")
            Assert.Equal(3, pages)
            Assert.Equal("DRAIN001.ipf", Plot_Print.Ipf_Name)
        Finally
            ' PrtPlotDoc is shared, so the counting handler is removed; otherwise later tests
            ' would still raise it.
            RemoveHandler DENSITY.PrtPlotDoc.PrintPage, count
            list.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Plot_View_Keeps_Its_Sheet_After_Print_All()
        WriteSheets()
        DENSITY.PrtPlotDoc.PrintController = New NoPrinter()
        Dim list = Global.ZalriTo.My.MyProject.Forms.Plot_Select
        list.Show()
        ' The view opens on the first sheet, as "Start Display at Selected Item" opens it.
        Plot_Print.Sel_This = 1
        Plot_Print.Ipf_Name = DENSITY.Selected_Plot_Files(1).IPF_Fname
        Dim view = Global.ZalriTo.My.MyProject.Forms.Plot_Display
        view.Show()
        Try
            Answering(Sub() view.Mnu_Print_All.PerformClick(), "OK")
            ' Printing all from the view must leave the view's file name on the first sheet.
            Assert.Equal("DRAIN001.ipf", Plot_Print.Ipf_Name)
            view.Mnu_Exit.PerformClick()
            Assert.True(view.IsDisposed)
        Finally
            list.Close()
        End Try
    End Sub

    ' Takes the printed pages on a bitmap, for a machine with no printer.
    Private Class NoPrinter
        Inherits PrintController

        ''' <summary>
        ''' One bitmap takes every page, each drawn over the last.
        ''' </summary>
        Private ReadOnly page As New Bitmap(850, 1100)

        Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
            ' Returning a Graphics on the bitmap gives PrintDocument a surface to pass to
            ' PrintPage.
            Return Graphics.FromImage(page)
        End Function
    End Class
End Class
