Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainFormTests

    <Fact>
    Public Sub Starts_English_And_Switches_Units()
        Dim main = Program.Start()
        Assert.Equal("E", DENSITY.eng_or_met)
        Assert.Equal("DLE", DENSITY.File_Mask)
        main.Met_Opt.PerformClick()
        Assert.Equal("M", DENSITY.eng_or_met)
        Assert.Equal("DLM", DENSITY.File_Mask)
        Assert.Equal(0.15!, DENSITY.Lift_Value)
        Assert.Equal(1000S, DENSITY.sub_units)
        Assert.EndsWith(" - SI", main.Text)
        main.Eng_Opt.PerformClick()
        Assert.Equal("E", DENSITY.eng_or_met)
        Assert.Equal("DLE", DENSITY.File_Mask)
        Assert.Equal(0.5!, DENSITY.Lift_Value)
        Assert.Equal(12S, DENSITY.sub_units)
        Assert.EndsWith(" - non SI", main.Text)
    End Sub

    <Fact>
    Public Sub About_Shows_Version_And_OK_Closes()
        Dim main = Program.Start()
        main.Mnu_About.PerformClick()
        Dim about = Global.ZalriTo.My.MyProject.Forms.Aboutscreen
        Assert.True(about.Visible)
        Assert.Contains(DENSITY.Soft_ver, about.Label2.Text)
        about.Cmd_OK.PerformClick()
        Assert.True(about.IsDisposed OrElse Not about.Visible)
    End Sub
End Class
