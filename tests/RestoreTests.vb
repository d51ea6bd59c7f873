Imports System.IO

Public Class RestoreTests
    Private ReadOnly Cloth As String = Path.Combine(Folder, "edit", "APEX", "Cloth")
    Private ReadOnly StoredVideo As String = Path.Combine(Content, "_evneriocommander_ID4d1", "videoconfig.cfg")

    <Fact>
    Sub RestorePutsEveryStoredCopyInPlace()
        Dim video = UseProfile()
        Dim defaults = Stamp(StoredVideo)
        ' Every stored copy with the a_ prefix is stamped, so a copy that is missing from the
        ' restore list fails the check below.
        Dim stored = Directory.GetFiles(Content, "a_*")
        Dim texts = stored.Select(AddressOf Stamp).ToArray()
        Panel.Run(Sub() Click(New ControlPanel().RestoreButton))
        Assert.Equal(defaults, File.ReadAllText(video))
        ' Substring(2) drops the a_ prefix to find each target, so a_DEREK_DEREK.aca is read back
        ' from DEREK_DEREK.aca in Cloth.
        Assert.Equal(texts, stored.Select(Function(s) File.ReadAllText(Path.Combine(Cloth, Path.GetFileName(s).Substring(2)))))
        Assert.Equal({"Restoration Completed Successfully"}, Shown)
    End Sub

    <Fact>
    Sub RestoreStopsAtAMissingStoredCopy()
        Dim video = UseProfile()
        Dim defaults = Stamp(StoredVideo)
        Dim first = Stamp(Path.Combine(Content, "a_BRIANC_BRIANC.aca"))
        ' The last listed copy is stamped and its target is seeded, so any copy of it would change
        ' the untouched text.
        Stamp(Path.Combine(Content, "a_VITVOV_VITVOV.acml"))
        Dim last = Path.Combine(Cloth, "VITVOV_VITVOV.acml")
        Directory.CreateDirectory(Cloth)
        File.WriteAllText(last, "untouched")
        Dim missing = Path.Combine(Content, "a_DEREK_DEREK.acml")
        ' Hiding this stored copy makes the restore throw partway, after the video file and the
        ' earlier cloth files are written.
        File.Move(missing, missing & ".away")
        Try
            Assert.Throws(Of FileNotFoundException)(Sub() Panel.Run(Sub() Click(New ControlPanel().RestoreButton)))
        Finally
            ' The file is put back even if the assertion fails, so later tests still find it.
            File.Move(missing & ".away", missing)
        End Try
        Assert.Equal(defaults, File.ReadAllText(video))
        Assert.Equal(first, File.ReadAllText(Path.Combine(Cloth, "BRIANC_BRIANC.aca")))
        Assert.Equal("untouched", File.ReadAllText(last))
        Assert.Empty(Shown)
    End Sub
End Class
