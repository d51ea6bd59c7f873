Imports System.IO

''' <summary>
''' Unique text in the index-47 folder's stored copy proves that the click copied from the folder
''' named after the SelectedIndex and not from another one.
''' </summary>
Public Class OptimizeTests
    <Fact>
    Sub OptimizeCopiesTheSelectedLinesVideoSettings()
        Dim video = UseProfile()
        Dim potato1280x720 = Stamp(Path.Combine(Content, "_evneriocommander_ID47", "videoconfig.cfg"))
        Dim p As New ControlPanel()
        p.OptimizationSelectionMenu.SelectedIndex = 47
        Panel.Run(Sub() Click(p.OptimizeButton))
        Assert.Equal(potato1280x720, File.ReadAllText(video))
        Assert.Equal({"Optimization Completed Successfully"}, Shown)
    End Sub

    <Fact>
    Sub OptimizeWarnsAndCopiesNothingWithoutAResolution()
        Dim video = UseProfile()
        Directory.CreateDirectory(Path.GetDirectoryName(video))
        File.WriteAllText(video, "as it was")
        Dim p As New ControlPanel()
        p.OptimizationSelectionMenu.SelectedIndex = 39
        Panel.Run(Sub() Click(p.OptimizeButton))
        Assert.Equal("as it was", File.ReadAllText(video))
        Assert.Equal({"Warning"}, Shown)
    End Sub
End Class
