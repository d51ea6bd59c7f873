' Restores and swaps game settings by copying stored files from a content folder next to the
' executable over the live ones. The restore handler writes one fixed video config into the user's
' save folder and then overwrites a list of cloth files under the executable's edit\APEX\Cloth
' tree. The optimize handler checks the menu's text and copies the video config whose folder name
' is built from the menu's SelectedIndex. Both handlers write the same videoconfig.cfg target, so
' whichever runs last decides its contents. Neither catches exceptions, so a failed copy ends the
' handler before its success message.
Partial Public Class ControlPanel
    Inherits Form

    ''' <summary>
    ''' Runs its copies strictly in order with overwrite on. An exception from any CopyFile, such as
    ''' a missing stored file, leaves the earlier targets already replaced and the later ones
    ''' untouched, and the success message is never reached. A rerun after supplying the file redoes
    ''' every copy, each one simply overwriting its target.
    ''' </summary>
    Private Sub RestoreButton_Click(sender As Object, e As EventArgs) Handles RestoreButton.Click
        ' The profile folder is read fresh on each click rather than kept in a field, so the
        ' target follows the account running the tool. If the variable is unset the call returns
        ' Nothing, which & joins as an empty string, giving a target rooted at \AppData on the
        ' current drive.
        Dim readProfile As String = Environment.GetEnvironmentVariable("userprofile")

        ' The stored source folder name ends in "4d1", which no integer index renders as, so the
        ' optimize handler never reads this file and it is reachable only from here. Passing True
        ' overwrites the live config; with False an existing config would make the copy throw.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\_evneriocommander_ID4d1\videoconfig.cfg", readProfile & "\AppData\Local\2K Games\Mafia II\Saves\videoconfig.cfg", True)

        ' Every cloth target is built from My.Application.Info.DirectoryPath, the folder of this
        ' executable. This only reaches the intended files when the tool is placed in the game's
        ' root folder. For example, with the executable in C:\Game, the source
        ' C:\Game\_evneriocommander_content\a_BRIANC_BRIANC.aca is written to
        ' C:\Game\edit\APEX\Cloth\BRIANC_BRIANC.aca. Stored copies carry an "a_" prefix and the
        ' target name drops it. Any file added to this list needs the prefixed copy in the content
        ' folder and a matching line here.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_BRIANC_BRIANC.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\BRIANC_BRIANC.aca", True)
        ' Each character name is copied as a pair, .aca then .acml, and both stored copies must
        ' exist. A pair that is only half present stops the run between its two files, leaving the
        ' .aca replaced and the .acml not.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_BRIANC_BRIANC.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\BRIANC_BRIANC.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CCINZL_CCINZL.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CCINZL_CCINZL.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CCINZL_CCINZL.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CCINZL_CCINZL.acml", True)
        ' Names such as CCINZL and CCINZL2 are separate entries, each matched only by its full
        ' name, so both pairs are needed for both targets to be reset.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CCINZL2_CCINZL2.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CCINZL2_CCINZL2.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CCINZL2_CCINZL2.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CCINZL2_CCINZL2.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA1C_CITGA1C.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA1C_CITGA1C.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA1C_CITGA1C.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA1C_CITGA1C.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA1V_CITGA1V.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA1V_CITGA1V.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA1V_CITGA1V.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA1V_CITGA1V.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA2C_CITGA2C.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA2C_CITGA2C.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA2C_CITGA2C.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA2C_CITGA2C.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA2V_CITGA2V.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA2V_CITGA2V.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA2V_CITGA2V.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA2V_CITGA2V.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA11F_CITGA11F.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA11F_CITGA11F.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA11F_CITGA11F.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA11F_CITGA11F.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA12F_CITGA12F.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA12F_CITGA12F.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CITGA12F_CITGA12F.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CITGA12F_CITGA12F.acml", True)
        ' The remap table is one file with no .aca/.acml partner, so it needs just this one stored
        ' copy, and the "a_" prefix rule still applies to it.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_ClothRemapTable.xml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\ClothRemapTable.xml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CMESZL_CMESZL.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CMESZL_CMESZL.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CMESZL_CMESZL.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CMESZL_CMESZL.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CMESZL2_CMESZL2.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CMESZL2_CMESZL2.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CMESZL2_CMESZL2.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CMESZL2_CMESZL2.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS1L_CPROS1L.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS1L_CPROS1L.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS1L_CPROS1L.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS1L_CPROS1L.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS1Z_CPROS1Z.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS1Z_CPROS1Z.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS1Z_CPROS1Z.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS1Z_CPROS1Z.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS2L_CPROS2L.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS2L_CPROS2L.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS2L_CPROS2L.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS2L_CPROS2L.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS3L_CPROS3L.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS3L_CPROS3L.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS3L_CPROS3L.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS3L_CPROS3L.acml", True)
        ' Target names are written literally, so an entry such as CPROS6L resets only that file.
        ' Cloth files already in the target folder that are not listed here are left as they are.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS6L_CPROS6L.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS6L_CPROS6L.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CPROS6L_CPROS6L.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CPROS6L_CPROS6L.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CSICZE2_CSICZE2.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CSICZE2_CSICZE2.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CSICZE2_CSICZE2.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CSICZE2_CSICZE2.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CSICZE3_CSICZE3.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CSICZE3_CSICZE3.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_CSICZE3_CSICZE3.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\CSICZE3_CSICZE3.acml", True)
        ' Every target in this list is distinct, so when all copies succeed their order does not
        ' change the result. The order only decides which targets were already overwritten when a
        ' copy fails partway.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_DEREK_DEREK.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\DEREK_DEREK.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_DEREK_DEREK.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\DEREK_DEREK.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_EDDIES_EDDIES.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\EDDIES_EDDIES.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_EDDIES_EDDIES.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\EDDIES_EDDIES.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_HEN40S_HEN40S.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\HEN40S_HEN40S.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_HEN40S_HEN40S.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\HEN40S_HEN40S.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOEBRYL_JOEBRYL.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOEBRYL_JOEBRYL.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOEBRYL_JOEBRYL.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOEBRYL_JOEBRYL.acml", True)
        ' Source and target are both written out in full on each line, and nothing derives one
        ' from the other. A typo in either half copies to the wrong name or throws.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOECIV_JOECIV.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOECIV_JOECIV.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOECIV_JOECIV.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOECIV_JOECIV.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOENEUP_JOENEUP.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOENEUP_JOENEUP.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOENEUP_JOENEUP.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOENEUP_JOENEUP.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOEOBL_JOEOBL.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOEOBL_JOEOBL.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOEOBL_JOEOBL.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOEOBL_JOEOBL.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOERUKA_JOERUKA.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOERUKA_JOERUKA.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_JOERUKA_JOERUKA.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\JOERUKA_JOERUKA.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_LEOSPO_LEOSPO.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\LEOSPO_LEOSPO.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_LEOSPO_LEOSPO.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\LEOSPO_LEOSPO.acml", True)
        ' Like the remap table, the skeleton script is copied alone and lands in the cloth folder
        ' beside the character files, under the same prefix rule.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_m2skeleton.ms", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\m2skeleton.ms", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_MARTY_MARTY.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\MARTY_MARTY.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_MARTY_MARTY.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\MARTY_MARTY.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_STEVE_STEVE.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\STEVE_STEVE.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_STEVE_STEVE.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\STEVE_STEVE.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOD1_VITOD1.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOD1_VITOD1.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOD1_VITOD1.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOD1_VITOD1.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOD1NEUP_VITOD1NEUP.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOD1NEUP_VITOD1NEUP.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOD1NEUP_VITOD1NEUP.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOD1NEUP_VITOD1NEUP.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOD2_VITOD2.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOD2_VITOD2.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOD2_VITOD2.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOD2_VITOD2.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOL1_VITOL1.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOL1_VITOL1.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOL1_VITOL1.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOL1_VITOL1.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOL2_VITOL2.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOL2_VITOL2.aca", True)
        ' DirectoryPath is read twice per line, but it does not change while the handler runs, so
        ' all sources and targets share one base folder.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITOL2_VITOL2.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITOL2_VITOL2.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITPRA_VITPRA.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITPRA_VITPRA.aca", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITPRA_VITPRA.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITPRA_VITPRA.acml", True)
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITVOV_VITVOV.aca", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITVOV_VITVOV.aca", True)
        ' When this last copy returns, every listed target has been overwritten in this click, and
        ' only then does control reach the message.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\a_VITVOV_VITVOV.acml", My.Application.Info.DirectoryPath & "\edit\APEX\Cloth\VITVOV_VITVOV.acml", True)

        ' The message is fixed text and reports no count or file names. It is shown because no
        ' copy above threw, not because the results were checked.
        MessageBox.Show("Your settings have been restored to default! Please start your game now.", "Restoration Completed Successfully", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Copies the stored video settings for the selected resolution line over the live ones. Each
    ''' line's stored copy sits in a folder named after the line's SelectedIndex in the menu. Dashed
    ''' lines, mode titles and blank lines hold no resolution, so for them nothing is copied.
    ''' </summary>
    Private Sub OptimizeButton_Click(sender As Object, e As EventArgs) Handles OptimizeButton.Click
        ' The " x " test is case-sensitive and needs a space on both sides. An entry like "1280 x
        ' 720" passes, while "1280x720" or an empty selection shows the warning. It checks the
        ' displayed text rather than SelectedIndex, so the two must agree for the folder chosen
        ' below to match what the user sees.
        If Not OptimizationSelectionMenu.Text.Contains(" x ") Then
            ' The warning names three modes, but the check above does not tie the entry to any
            ' mode. It only requires the " x " marker, so any entry carrying it is accepted.
            MessageBox.Show("Please select a resolution under one of the optimization modes (Stock Low, Ultra Low or Potato Low) first!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Returning here leaves the live video config untouched, since no copy has started
            ' yet.
            Return
        End If

        ' Same lookup as in the restore handler, with the same empty-string result when the
        ' variable is unset.
        Dim readProfile As String = Environment.GetEnvironmentVariable("userprofile")
        ' The folder name is "_evneriocommander_ID" joined to the integer index; for example,
        ' SelectedIndex 7 reads _evneriocommander_ID7\videoconfig.cfg. The mapping is purely
        ' positional, so inserting, removing or reordering menu entries shifts every index after
        ' the change, and the numbered folders must be renamed to match or the wrong settings are
        ' copied. A missing folder makes CopyFile throw, and the success message is skipped.
        My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\_evneriocommander_content\_evneriocommander_ID" & OptimizationSelectionMenu.SelectedIndex & "\videoconfig.cfg", readProfile & "\AppData\Local\2K Games\Mafia II\Saves\videoconfig.cfg", True)

        ' Reached only when the single copy returned without an exception.
        MessageBox.Show("Your game has been optimized! Please start your game now.", "Optimization Completed Successfully", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
