''' <summary>
''' Draws a plot from a pipe-delimited text file onto a GDI+ Graphics surface, keeping the plot
''' state in module-level fields that callers share. Read_Ipf_File reads the file one record at a
''' time and acts on the record's first field. A PLOTS record sets the sheet extents and calls
''' SetScale, so later coordinates are in world units with Y increasing upward. PEN and LINETYPE
''' records change the shared pen, LINE records draw polylines, and SYMBOL and SYMBOL2 records fill
''' the Symbol_ fields and call Draw_Text or Draw_Text2. Plot_Setup sets Sheet_Factor and
''' Sheet_Scale_Flag from the sheet extents when printing is flagged.
''' </summary>
Module Plot_Print

    ''' <summary>
    ''' Inverse of the world transform that SetScale builds; it maps device points on the surface
    ''' back to world coordinates.
    ''' </summary>
    Public m_inverseTransformation As Drawing2D.Matrix
    Public gr As Graphics
    Public RC As Short
    Public Sta_Data_Pts(12) As Short

    Structure Complex
        Dim X As Double
        Dim Y As Double
    End Structure

    Structure StaDataType
        Dim Data() As Complex
    End Structure

    Structure LimType
        Dim Left As Double
        Dim Right As Double
    End Structure

    Public Sta_Data(12) As StaDataType
    Public Limits(6) As LimType
    Public Area_Recs(30) As String

    Public Display_Horzres As Integer
    Public Display_Vertres As Integer
    Public Display_hWnd As Integer

    Public Zoom_x, Zoom_y, Zoom_x2, Zoom_y2 As Single
    Public Zoom_On, Do_Zoom, Prt_Plot_Flag As Boolean
    Public Ipf_Name, Sel_Sheet As String
    Public Sel_Sheet_Ctr As Short
    Public IpfList() As String, IpfListDesc() As String
    Public Sel_Sheet_Cancel As Boolean
    Public Sel_Dir As Integer
    Public Sel_Max As Integer
    Public Sel_This As Integer

    Public CurrentPen As Integer
    Public OldPen As Integer

    ''' <summary>
    ''' Set by Plot_Setup to 1.0 when the sheet fits at 0.01 world units per pixel, and to 1.2
    ''' otherwise.
    ''' </summary>
    Public Sheet_Factor As Double
    Public Sheet_Scales As String
    ''' <summary>
    ''' Read_Ipf_File clears this flag for each file, and only Plot_Setup sets it again.
    ''' </summary>
    Public Sheet_Scale_Flag As Boolean
    Public Sheet_MinX As Double
    Public Sheet_MaxX As Double
    Public Sheet_MinY As Double
    Public Sheet_MaxY As Double
    Public Sheet_Scale_Hor As Double
    Public Sheet_Scale_Ver As Double
    Public Sheet_Data_Type As Short
    ''' <summary>
    ''' Holds "M" when the PLOTS record gives M, and "E" for any other value.
    ''' </summary>
    Public Eng_Met_Flag As String

    Public Current_Color As Integer
    Public Current_LineStyle As Integer
    Public Current_LineWidth As Integer

    Public Hold_Current_Color As Integer
    Public Hold_Current_LineStyle As Integer
    Public Hold_Current_LineWidth As Integer
    Public Hold_Fillcolor As Integer

    Public Symbol_X As Single
    Public Symbol_Y As Single
    Public Symbol_Height As Single
    Public Symbol_Angle As Integer
    Public Symbol_String As String
    Public Poly_Array() As PointF
    Public Area_Ctr As Short

    ''' <summary>
    ''' Makes world point (left_x, top_y) map to device (0,0) and (right_x, bottom_y) map to
    ''' (gr_width, gr_height). For example, left 0, right 10 and width 1000 give 100 pixels per
    ''' unit. Passing a top_y larger than bottom_y gives a negative Y scale, so Y grows upward.
    ''' </summary>
    Public Sub SetScale(ByVal gr As Graphics, ByVal gr_width As Integer, _
               ByVal gr_height As Integer, ByVal left_x As Single, _
               ByVal right_x As Single, ByVal top_y As Single, ByVal bottom_y As Single)
        gr.ResetTransform()
        gr.ScaleTransform(gr_width / (right_x - left_x), _
                          gr_height / (bottom_y - top_y))

        ' Translate is prepended by default, so points are shifted first and then scaled.
        gr.TranslateTransform(-left_x, -top_y)
        ' Graphics.Transform returns a copy, so inverting it leaves the surface transform
        ' unchanged.
        m_inverseTransformation = gr.Transform
        m_inverseTransformation.Invert()

    End Sub

    ''' <summary>
    ''' Records must start with a PLOTS record, because drawing records before it use whatever
    ''' transform gr already has. Each record is upper-cased, so symbol text is also drawn in upper
    ''' case.
    ''' </summary>
    Public Sub Read_Ipf_File(ByRef Ipf_FileName As String, ByVal gr As Graphics, _
                             ByVal ClientSize_Width As Integer, ByVal ClientSize_Height As Integer)
        Dim X, Y As Double
        Dim xw() As Single
        ReDim xw(600)
        Dim yw() As Single
        ReDim yw(600)
        Dim MyPen As New Pen(Color.Black, 0.0!)
        Dim LineString As String
        Dim Rec() As String
        Dim Ubnd As Integer
        Dim Y1, Y2, X1, X2 As Single
        Sheet_Scale_Flag = False
        Sheet_Scales = "NOT TO SCALE"
        ' FreeFile gives an unused file number for the legacy VB file functions.
        Dim File_Num As Short = FreeFile()
        FileOpen(File_Num, Ipf_FileName, OpenMode.Input)

        Do While EOF(File_Num) = False
            LineString = LineInput(File_Num)
            LineString = LineString.ToUpper()
            Rec = Split(LineString, "|")
            Ubnd = UBound(Rec)
            '=========================================================
            If Rec(0).Trim = "PLOTS" Then
                Sheet_MinX = Convert.ToDouble(Rec(1))
                Sheet_MaxX = Convert.ToDouble(Rec(2))
                Sheet_MinY = Convert.ToDouble(Rec(3))
                Sheet_MaxY = Convert.ToDouble(Rec(4))

                X1 = Convert.ToSingle(Rec(1))
                X2 = Convert.ToSingle(Rec(2))
                Y1 = Convert.ToSingle(Rec(3))
                Y2 = Convert.ToSingle(Rec(4))
                Eng_Met_Flag = Rec(5).Trim
                If Eng_Met_Flag <> "M" Then Eng_Met_Flag = "E"
                Sheet_Data_Type = Convert.ToInt16(Rec(6))
                If Prt_Plot_Flag = True Then
                    Plot_Setup(ClientSize_Width, ClientSize_Height)
                    X = (ClientSize_Width / 100) * Sheet_Factor
                    X = (X - (X2 - X1)) / 2
                    Y = (ClientSize_Height / 100) * Sheet_Factor
                    Y = (Y - (Y2 - Y1)) / 2
                    ' Adds a half-unit margin on every side and passes Y2 as top, which flips Y.
                    ' For X1=0 and X2=10, the range -0.5..10.5 fills the client width.
                    SetScale(gr, ClientSize_Width, ClientSize_Height, X1 - 0.5!, X2 + 0.5!, Y2 + 0.5!, Y1 - 0.5!)
                Else
                    SetScale(gr, ClientSize_Width, ClientSize_Height, X1 - 0.5!, X2 + 0.5!, Y2 + 0.5!, Y1 - 0.5!)
                End If
            End If


            '=========================================================
            If Rec(0).Trim = "PEN" Then
                ' Codes 2 to 8 pick a color, and any other code leaves the pen black. The color
                ' stays in effect for all later LINE records.
                Current_Color = Convert.ToInt32(Rec(1))
                MyPen.Color = Color.Black
                If Current_Color = 2 Then MyPen.Color = Color.Blue
                If Current_Color = 3 Then MyPen.Color = Color.Green
                If Current_Color = 4 Then MyPen.Color = Color.Cyan
                If Current_Color = 5 Then MyPen.Color = Color.Red
                If Current_Color = 6 Then MyPen.Color = Color.Magenta
                If Current_Color = 7 Then MyPen.Color = Color.Yellow
                If Current_Color = 8 Then MyPen.Color = Color.Gray
            End If
            '=========================================================
            If Rec(0).Trim = "LINETYPE" Then
                Current_LineStyle = Convert.ToInt32(Rec(1))
                ' Clamps the style to 1-5, where 1 is solid.
                If Current_LineStyle < 1 Then Current_LineStyle = 1
                If Current_LineStyle > 5 Then Current_LineStyle = 5
                MyPen.DashStyle = Drawing2D.DashStyle.Solid
                If Current_LineStyle = 2 Then MyPen.DashStyle = Drawing2D.DashStyle.Dot
                If Current_LineStyle = 3 Then MyPen.DashStyle = Drawing2D.DashStyle.Dash
                If Current_LineStyle = 4 Then MyPen.DashStyle = Drawing2D.DashStyle.DashDot
                If Current_LineStyle = 5 Then MyPen.DashStyle = Drawing2D.DashStyle.DashDotDot
            End If
            '=========================================================
            If Rec(0).Trim = "SYMBOL" Then
                Symbol_X = Convert.ToSingle(Rec(1))
                Symbol_Y = Convert.ToSingle(Rec(2))
                Symbol_Height = Convert.ToSingle(Rec(3))
                ' Convert.ToDecimal is narrowed to the Integer field by implicit conversion.
                Symbol_Angle = Convert.ToDecimal(Rec(4))
                Symbol_String = Rec(6).Trim
                ' SYMBOL and SYMBOL2 records take the same fields and differ only in which drawing
                ' routine they call.
                Draw_Text(gr)
            End If
            If Rec(0).Trim = "SYMBOL2" Then
                Symbol_X = Convert.ToSingle(Rec(1))
                Symbol_Y = Convert.ToSingle(Rec(2))
                Symbol_Height = Convert.ToSingle(Rec(3))
                Symbol_Angle = Convert.ToDecimal(Rec(4))
                Symbol_String = Rec(6).Trim
                Draw_Text2(gr)
            End If
            '=========================================================
            If Rec(0).Trim = "LINE" Then
                Dim numpts, ct As Integer
                Dim ct1 As Integer
                numpts = Convert.ToInt32(Rec(1))
                ' Caps the count at the number of complete X/Y pairs that are present. For
                ' example, Ubnd 10 leaves fields 5-10, which is 3 points.
                If numpts > (Ubnd - 4) \ 2 Then numpts = (Ubnd - 4) \ 2
                ' The arrays use indexes 1 to numpts and leave slot 0 unused. They grow only when
                ' a record needs more than the current bound, which starts at 600.
                If numpts > UBound(xw) Then
                    ReDim Preserve xw(numpts)
                    ReDim Preserve yw(numpts)
                End If
                ' For example, a value of 5 gives a pen 0.05 world units wide, scaled by the world
                ' transform.
                Current_LineWidth = Convert.ToInt32(Rec(4))
                MyPen.Width = Current_LineWidth * 0.01
                ct = 5
                For ct1 = 1 To numpts
                    xw(ct1) = Convert.ToSingle(Rec(ct))
                    ct = ct + 1
                Next
                For ct1 = 1 To numpts
                    yw(ct1) = Convert.ToSingle(Rec(ct))
                    ct = ct + 1
                Next
                ' Draws one segment between each pair of consecutive points, so fewer than two
                ' points draws nothing.
                For ct1 = 2 To numpts
                    gr.DrawLine(MyPen, xw(ct1 - 1), yw(ct1 - 1), xw(ct1), yw(ct1))
                Next
                MyPen.Width = 0.015
                ' Resetting the dash style means a LINETYPE record affects only the next LINE
                ' record, while the color stays set.
                MyPen.DashStyle = Drawing2D.DashStyle.Solid
            End If
        Loop
        FileClose(File_Num)
        MyPen.Dispose()
    End Sub

    ''' <summary>
    ''' The first test uses 0.01 units per pixel, so for example a 1000x800 client gives 10x8. If
    ''' the range fits within that, the factor stays 1.0 and the flag is set. Otherwise the factor
    ''' is 1.2 and the flag is set only if the range is strictly under 0.015 units per pixel. For
    ''' example, 800x600 gives 8x6, which fails for a range of 10x5, but 12x9 passes.
    ''' </summary>
    Public Sub Plot_Setup(ByVal WorkX As Integer, ByVal WorkY As Integer)
        Dim Plot_RangeX As Double
        Dim Plot_RangeY As Double
        Plot_RangeX = Sheet_MaxX - Sheet_MinX
        Plot_RangeY = Sheet_MaxY - Sheet_MinY

        Sheet_Factor = 1.0#
        If (WorkX * 0.01) >= Plot_RangeX And (WorkY * 0.01) >= Plot_RangeY Then
            Sheet_Scale_Flag = True
        Else
            Sheet_Factor = 1.2
            If (WorkX * 0.015) > Plot_RangeX And (WorkY * 0.015) > Plot_RangeY Then Sheet_Scale_Flag = True
        End If
    End Sub
    ''' <summary>
    ''' Draws Symbol_String with its top-left corner at (Symbol_X, Symbol_Y). Only color codes 2 and
    ''' 5 change the text color from black.
    ''' </summary>
    Public Sub Draw_Text(ByVal gr As Graphics)
        Dim Origwldw As Drawing2D.Matrix
        Dim DrawSymBrush As SolidBrush
        Dim DrawSymFont As Font
        Dim stringFormat As StringFormat
        Origwldw = gr.Transform
        ' The prepended flip cancels the world Y inversion so the glyphs are upright, which is why
        ' the Y coordinate is negated below.
        gr.ScaleTransform(1, -1, Drawing2D.MatrixOrder.Prepend)
        DrawSymFont = New System.Drawing.Font("microsoft sans serif", Symbol_Height, FontStyle.Regular)
        DrawSymBrush = New System.Drawing.SolidBrush(Color.Black)
        stringFormat = New StringFormat()
        If Current_Color = 2 Then DrawSymBrush.Color = Color.Blue
        If Current_Color = 5 Then DrawSymBrush.Color = Color.Red
        If Symbol_Angle = 0 Then
            stringFormat.Alignment = StringAlignment.Near
            stringFormat.LineAlignment = StringAlignment.Near
            ' Symbol_Height is the font em size, and it is drawn through the current world
            ' transform.
            gr.DrawString(Symbol_String, DrawSymFont, DrawSymBrush, Symbol_X, -Symbol_Y, stringFormat)
        Else
            stringFormat.Alignment = StringAlignment.Near
            stringFormat.LineAlignment = StringAlignment.Near
            ' Any nonzero angle gives the same 270-degree turn. With the rotation and flip, the
            ' point (Symbol_Y, Symbol_X) maps back to world (Symbol_X, Symbol_Y).
            gr.RotateTransform(270)
            gr.DrawString(Symbol_String, DrawSymFont, DrawSymBrush, Symbol_Y, Symbol_X, stringFormat)
            gr.RotateTransform(0)
        End If
        ' Restoring the saved copy undoes both the flip and the rotation before later records
        ' draw.
        gr.Transform = Origwldw
        DrawSymFont.Dispose() : DrawSymBrush.Dispose() : stringFormat.Dispose()
    End Sub
    ''' <summary>
    ''' Works like Draw_Text, except that unrotated text is centred vertically on Symbol_Y instead
    ''' of hanging below it.
    ''' </summary>
    Public Sub Draw_Text2(ByVal gr As Graphics)
        Dim Origwldw As Drawing2D.Matrix
        Dim DrawSymBrush As SolidBrush
        Dim DrawSymFont As Font
        Dim stringFormat As StringFormat
        Origwldw = gr.Transform
        gr.ScaleTransform(1, -1, Drawing2D.MatrixOrder.Prepend)
        DrawSymFont = New System.Drawing.Font("microsoft sans serif", Symbol_Height, FontStyle.Regular)
        DrawSymBrush = New System.Drawing.SolidBrush(Color.Black)
        stringFormat = New StringFormat()
        If Current_Color = 2 Then DrawSymBrush.Color = Color.Blue
        If Current_Color = 5 Then DrawSymBrush.Color = Color.Red
        If Symbol_Angle = 0 Then
            stringFormat.Alignment = StringAlignment.Near
            stringFormat.LineAlignment = StringAlignment.Center
            gr.DrawString(Symbol_String, DrawSymFont, DrawSymBrush, Symbol_X, -Symbol_Y, stringFormat)
        Else
            stringFormat.Alignment = StringAlignment.Near
            stringFormat.LineAlignment = StringAlignment.Near
            gr.RotateTransform(270)
            gr.DrawString(Symbol_String, DrawSymFont, DrawSymBrush, Symbol_Y, Symbol_X, stringFormat)
            gr.RotateTransform(0)
        End If
        gr.Transform = Origwldw
        DrawSymFont.Dispose() : DrawSymBrush.Dispose() : stringFormat.Dispose()
    End Sub

End Module
