''' <summary>
''' Starts the program's main form as the program does, once for all tests.
''' </summary>
Module Program
    Function Start() As Main_Form
        Dim main = Global.ZalriTo.My.MyProject.Forms.Main_Form
        If Not main.Visible Then main.Show()
        Return main
    End Function
End Module
