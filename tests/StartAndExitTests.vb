''' <summary>
''' Checks that startup shows one Information box and then a panel with its own art, and that the
''' exit button disposes a shown panel.
''' </summary>
Public Class StartAndExitTests
    <Fact>
    Sub StartShowsTheWelcomeBoxThenThePanelWithItsArt()
        Dim background As Object = Nothing, icon As Object = Nothing
        Panel.Run(Sub() Call New Global.LowSpecsExperience.My.MyApplication().Run(New String() {}),
                  Sub(p)
                      background = p.BackgroundImage
                      icon = p.Icon
                      p.Close()
                  End Sub)
        Assert.Equal({"Information"}, Shown)
        Assert.NotNull(background)
        Assert.NotSame(New Form().Icon, icon) ' its own, not the default icon
    End Sub

    <Fact>
    Sub ExitClosesThePanel()
        Dim p As New ControlPanel()
        Panel.Run(AddressOf p.Show)
        Click(p.ExitButton)
        ' Closing a form opened with Show disposes it, so this confirms the click closed the
        ' panel.
        Assert.True(p.IsDisposed)
    End Sub
End Class
