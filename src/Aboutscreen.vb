''' <summary>
''' Shows the program's assembly name and version in a small dialog that closes when OK is clicked.
''' </summary>
Public Class Aboutscreen

    Private Sub Aboutscreen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The version comes from DENSITY.Soft_ver, not from the assembly's own version info.
        Label2.Text = My.Application.Info.AssemblyName & "  Version " & DENSITY.Soft_ver
    End Sub

    Private Sub Cmd_OK_Click(sender As Object, e As System.EventArgs) Handles Cmd_OK.Click
        Me.Close()
    End Sub
End Class
