''' <summary>
''' Opens the Settings and About dialogs from the main window's menu and acts in them through
''' App.WhenShown, which has to be set up before the menu click. The menu click returns only after
''' the dialog has closed, so the assertions that follow see what the dialog left behind. They check
''' the saved registry values, the main window's disclaimer text and colour, and that the main
''' window is enabled again. The Settings test runs the dialog twice and checks that the second
''' opening shows the values saved by the first.
''' </summary>
Public Class DialogTests

    <Fact>
    Public Sub SettingsSavesTheChoicesAndGivesTheWindowBack()
        With App.Key()
            ' Seeds the saved choices so the dialog has known starting values to show.
            .SetValue("From", 2, RegistryValueKind.DWord)
            .SetValue("To", 3, RegistryValueKind.DWord)
            .SetValue("Internet", 0, RegistryValueKind.DWord)
        End With
        App.Run(Sub(main)
                    App.WhenShown(Of frmSettings)(Sub(dialog)
                                                      Assert.Equal(2, dialog.objFrom.SelectedIndex)
                                                      Assert.Equal(3, dialog.objTo.SelectedIndex)
                                                      Assert.False(dialog.chkInternet.Checked)
                                                      dialog.objFrom.SelectedIndex = 5
                                                      dialog.objTo.SelectedIndex = 7
                                                      dialog.chkInternet.Checked = True
                                                      dialog.butOK.PerformClick()
                                                  End Sub)
                    main.mnuSettings.PerformClick()
                    Assert.Equal(5, App.Key().GetValue("From"))
                    Assert.Equal(7, App.Key().GetValue("To"))
                    Assert.Equal(1, App.Key().GetValue("Internet"))
                    ' The global flag changes as well as the registry value.
                    Assert.True(booInternet)
                    Assert.StartsWith("Values are based on the current mid market rate.", main.lblDisclaimer.Text)
                    ' Black goes with the online disclaimer; the cached text is shown in red.
                    Assert.Equal(Color.Black, main.lblDisclaimer.ForeColor)
                    Assert.True(main.Enabled)

                    ' Reopening shows the values saved in the first round, and turning Internet
                    ' off brings back the cached disclaimer.
                    App.WhenShown(Of frmSettings)(Sub(dialog)
                                                      Assert.Equal(5, dialog.objFrom.SelectedIndex)
                                                      Assert.Equal(7, dialog.objTo.SelectedIndex)
                                                      Assert.True(dialog.chkInternet.Checked)
                                                      dialog.chkInternet.Checked = False
                                                      dialog.butOK.PerformClick()
                                                  End Sub)
                    main.mnuSettings.PerformClick()
                    Assert.StartsWith("You are currently working with cached values", main.lblDisclaimer.Text)
                    Assert.True(main.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub AboutClosesAndGivesTheWindowBack()
        App.Run(Sub(main)
                    ' Kept outside the handler so the dialog can still be checked after it has
                    ' closed.
                    Dim about As frmAbout = Nothing
                    App.WhenShown(Of frmAbout)(Sub(dialog)
                                                   about = dialog
                                                   dialog.butOK.PerformClick()
                                               End Sub)
                    main.mnuAbout.PerformClick()
                    ' Hidden after OK, and the main window takes input again.
                    Assert.False(about.Visible)
                    Assert.True(main.Enabled)
                End Sub)
    End Sub

End Class
