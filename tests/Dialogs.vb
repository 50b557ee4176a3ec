Imports System.Linq

''' <summary>
''' Answers the modal boxes that the program opens while act runs, one answer a step: the caption
''' of the button or menu item to press on the newest box, after "text|" where text is first typed
''' into the box's text field. A box left without an answer is cancelled, and fails the test.
''' </summary>
Module Dialogs
    Sub Answering(ByVal act As Action, ByVal ParamArray answers() As String)
        Dim queue As New Queue(Of String)(answers)
        Dim timer As New Timer With {.Interval = 100}
        Dim answered As Form = Nothing
        Dim unexpected As New List(Of String)
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If box Is Nothing OrElse (box Is answered AndAlso box.DialogResult <> DialogResult.None) Then Return
                If queue.Count = 0 Then
                    unexpected.Add(box.Text)
                    box.DialogResult = DialogResult.Cancel
                    answered = box
                    Return
                End If
                Dim parts = queue.Dequeue().Split("|"c)
                If parts.Length = 2 Then Find(Of Control)(box, Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).Text = parts(0)
                box.BeginInvoke(Sub() Press(box, parts.Last))
                answered = box
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Assert.Empty(queue)
        Assert.Empty(unexpected)
    End Sub

    Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of Control, Boolean)) As T
        For Each c As Control In parent.Controls
            If match(c) Then Return CType(c, T)
            Dim inner = Find(Of T)(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Sub Press(ByVal box As Form, ByVal caption As String)
        Dim button = Find(Of Button)(box, Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = caption)
        If button IsNot Nothing Then
            button.PerformClick()
        Else
            Find(Of MenuStrip)(box, Function(c) TypeOf c Is MenuStrip).Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = caption).PerformClick()
        End If
    End Sub
End Module
