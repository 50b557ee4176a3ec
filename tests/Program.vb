''' <summary>
''' Shows the program's main form as the program creates it: the one instance, or a new one once
''' the last was closed.
''' </summary>
Module Program
    Function Start() As Main_Form
        Dim main = Global.ZalriTo.My.MyProject.Forms.Main_Form
        If Not main.Visible Then main.Show()
        Return main
    End Function

    ' Starts a new English data file, as the main form's buttons do.
    Sub NewFile()
        Dim main = Start()
        DENSITY.File_Saved = True
        main.Eng_Opt.PerformClick()
        main.Cmd_New_File.PerformClick()
    End Sub

    ' Clicks a button as the mouse does, focus first.
    Sub Click(ByVal button As Button)
        button.Focus()
        button.PerformClick()
    End Sub
End Module
