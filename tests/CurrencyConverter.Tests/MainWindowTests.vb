Imports System.Reflection

Public Class MainWindowTests

    ''' <summary>
    ''' Prefix of the cached-mode disclaimer; the stored LastUpdate text follows it unchanged.
    ''' </summary>
    Private Const Cached As String = "You are currently working with cached values which were last updated on: "

    <Fact>
    Public Sub StartRestoresSavedChoicesAndCachedDisclaimer()
        With App.Key()
            .SetValue("From", 3, RegistryValueKind.DWord)
            ' Indexes into the combo lists; 3 and 47 are the entries the assertions below name.
            .SetValue("To", 47, RegistryValueKind.DWord)
            .SetValue("Internet", 0, RegistryValueKind.DWord)
            .SetValue("LastUpdate", "01/12/2026 10:00:00")
        End With
        App.Run(Sub(main)
                    Assert.Equal("USD America", main.objFrom.Text)
                    Assert.Equal("CAD Canada, Dollar", main.objTo.Text)
                    ' The stored LastUpdate string is shown exactly as it was saved.
                    Assert.Equal(Cached & "01/12/2026 10:00:00", main.lblDisclaimer.Text)
                    Assert.Equal(Color.Red, main.lblDisclaimer.ForeColor)
                End Sub)
    End Sub

    <Fact>
    Public Sub FirstRunSelectsFirstEntriesInCachedMode()
        App.Run(Sub(main)
                    Assert.Equal(0, main.objFrom.SelectedIndex)
                    Assert.Equal(0, main.objTo.SelectedIndex)
                    ' With no LastUpdate stored, only the prefix is shown.
                    Assert.Equal(Cached, main.lblDisclaimer.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub MinimizeHidesToTrayAndDoubleClickToggles()
        ' NotifyIcon offers no public way to raise a double-click, so the non-public method that
        ' raises MouseDoubleClick is called by reflection.
        Dim doubleClick As MethodInfo = GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim args As Object() = {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)}
        App.Run(Sub(main)
                    main.WindowState = FormWindowState.Minimized
                    ' Minimizing hides the window only once its messages are handled, so the test
                    ' waits for that.
                    App.Until(Function() Not main.Visible)
                    doubleClick.Invoke(main.NotifyIcon, args)
                    Assert.True(main.Visible)
                    Assert.Equal(FormWindowState.Normal, main.WindowState)
                    ' A second double-click hides the window again, so each double-click switches
                    ' between shown and hidden.
                    doubleClick.Invoke(main.NotifyIcon, args)
                    Assert.False(main.Visible)
                End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndEndsTheProgram()
        ' Kept so the window can be checked after App.Run has returned.
        Dim window As Form = Nothing
        App.Run(Sub(main)
                    window = main
                    main.mnuExit.PerformClick()
                End Sub)
        ' Once Run returns, the window is disposed and no form remains open, so App.Run did not
        ' need its own Exit click.
        Assert.True(window.IsDisposed)
        Assert.Empty(Application.OpenForms)
    End Sub

End Class
