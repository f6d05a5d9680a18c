' One test for each thing the program does, each through frmMain as the program joins it.
Public Class JobTests

    ''' <summary>
    ''' Run clears the settings and trial first, so the registration screen opens at zero days.
    ''' Expected(50) counts lights after a 10-pixel margin: a 1024-pixel work area gives CInt(1014 /
    ''' 50) = 20 lights, at x = 10, 60, 110 and so on.
    ''' </summary>
    <Fact> Sub StartShowsRegistrationThenTrialOptionsAndARowOfLights()
        Run(Sub(oForm)
                Assert.Equal({"Trial days used: 0 of 7"}, Said)
                Assert.Equal("Christmas Lights", oForm.ComboBox3.Text)
                Assert.True(oForm.CheckBox1.Checked AndAlso oForm.CheckBox2.Checked)
                Assert.False(oForm.CheckBox3.Enabled)
                Dim oLights = Decorations().OrderBy(Function(d) d.Left).ToList()
                Assert.Equal(Expected(50), oLights.Count)
                ' Lights alternate by left edge, told apart by their middle pixel: even positions
                ' show the blue picture and odd positions the red one.
                Dim colours = {Middle(Picture("BlueLightsXP")), Middle(Picture("RedLightsXP"))}
                For i As Integer = 0 To oLights.Count - 1
                    Assert.Equal(New Point(i * 50 + 10, Screen.PrimaryScreen.WorkingArea.Top), oLights(i).Location)
                    Assert.Equal(colours(i Mod 2), Middle(oLights(i).BackgroundImage))
                Next
                ' the grey frame is cut away, the picture stays
                Assert.False(oLights(0).Region.IsVisible(1, 1))
                Assert.True(oLights(0).Region.IsVisible(18, 24))
            End Sub)
    End Sub

    ''' <summary>
    ''' The option is read from the process's real command line, so a separate mono process runs
    ''' MinimizedStart and prints what it sees. One DESKDEC process beside it, as in Run's default,
    ''' keeps the start from being refused.
    ''' </summary>
    <Fact> Sub StartedWithMinHidesOnlyTheOptionsWindow()
        Reset()
        Dim oCopies As List(Of Process) = StartCopies(1)
        Try
            ' CodeBase is a file URI, and LocalPath turns it into a path. The path is quoted in
            ' case it holds spaces, and the output is redirected so the printed line can be read.
            Dim oInfo As New ProcessStartInfo("mono", """" & New Uri(GetType(Harness).Assembly.CodeBase).LocalPath & """ -min") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using oProcess As Process = Process.Start(oInfo)
                Assert.Equal("visible=False decorations=" & Expected(50), oProcess.StandardOutput.ReadToEnd().Trim())
            End Using
        Finally
            oCopies.ForEach(Sub(p) p.Kill())
        End Try
    End Sub

    ''' <summary>
    ''' With two DESKDEC processes running, the program reports that it is already running and its
    ''' form ends disposed.
    ''' </summary>
    <Fact> Sub SecondCopyIsRefusedAndCloses()
        Run(Sub(oForm)
                Assert.Contains("Desktop Decorations is already running, double click the icon in the system tray to open it.", Said)
                Assert.True(oForm.IsDisposed)
            End Sub, copies:=2)
    End Sub

    ''' <summary>
    ''' The groups are listed in the combo box's item order, so index i must make group i the first
    ''' visible one. During the trial, Apply is enabled only for indexes 2 and 5.
    ''' </summary>
    <Fact> Sub ThemeShowsItsOptionsAndTheTrialAppliesTwo()
        Run(Sub(oForm)
                Dim groups = {oForm.Valentines, oForm.Easter, oForm.FourthofJuly, oForm.Thanksgiving, oForm.Christmas, oForm.Lights}
                For i As Integer = 0 To 5
                    oForm.ComboBox3.SelectedIndex = i
                    Assert.Equal(i, Array.FindIndex(groups, Function(g) g.Visible))
                    Assert.Equal(i = 2 OrElse i = 5, oForm.btnApply.Enabled)
                Next
            End Sub)
    End Sub

    <Fact> Sub ApplyRedrawsByStyleSizeAndSpacing()
        Run(Sub(oForm)
                ' Style index 1 is the classic style and size index 3 the large size, whose
                ' pictures are 48 by 64.
                oForm.ComboBox1.SelectedIndex = 1
                oForm.ComboBox2.SelectedIndex = 3
                oForm.btnApply.PerformClick()
                Assert.All(Decorations(), Sub(d) Assert.Equal(New Size(48, 64), d.ClientSize))
                Assert.Equal(Middle(Picture("BlueLights")), Middle(Decorations().OrderBy(Function(d) d.Left).First().BackgroundImage))

                ' Size index 0 gives 24 by 32 pictures. A spacing of 100 about halves the count,
                ' for example CInt(1014 / 100) = 10 on a 1024-pixel area.
                oForm.ComboBox2.SelectedIndex = 0
                oForm.NumericUpDown1.Value = 100
                oForm.btnApply.PerformClick()
                Assert.Equal(Expected(100), Decorations().Count)
                Assert.All(Decorations(), Sub(d) Assert.Equal(New Size(24, 32), d.ClientSize))

                ' With both choices cleared, Apply shows a message box and draws nothing. Settle
                ' gives the timer time to answer that box before Said is checked.
                oForm.CheckBox1.Checked = False
                oForm.CheckBox2.Checked = False
                oForm.btnApply.PerformClick()
                Settle()
                Assert.Equal({"Trial days used: 0 of 7", "Please choose at least 1 option."}, Said)
                Assert.Empty(Decorations())
            End Sub)
    End Sub

    <Fact> Sub TransparencyChangesEveryDecorationAndIsSaved()
        Run(Sub(oForm)
                oForm.TrackBar1.Value = 10
                ' Setting Value does not raise Scroll, so the handler is reached through the
                ' non-public OnScroll. A value of 10 is expected to give an opacity of 0.5.
                Raise(oForm.TrackBar1, "OnScroll", EventArgs.Empty)
                Assert.All(Decorations(), Sub(d) Assert.Equal(0.5, d.Opacity, 2))
                Assert.Equal(10, Settings().GetSettingInt("Settings", "Opacity", 0))
            End Sub)
    End Sub

    <Fact> Sub HideAndShowDecorationsFromMenuAndTray()
        Run(Sub(oForm)
                ' Hiding from the options menu renames the tray item, and showing from the tray
                ' renames the menu item, so the two items stay in step.
                oForm.mnuHideShow.PerformClick()
                Assert.Empty(Decorations())
                Assert.Equal("Show Decorations", oForm.mnuLights.Text)
                oForm.mnuLights.PerformClick()
                Assert.Equal(Expected(50), Decorations().Count)
                Assert.Equal("Hide Decorations", oForm.mnuHideShow.Text)
            End Sub)
    End Sub

    <Fact> Sub OptionsWindowHidesToTheTrayAndComesBack()
        Run(Sub(oForm)
                oForm.Button1.PerformClick()
                Assert.False(oForm.Visible)
                Assert.Equal("Show Options", oForm.mnuVisible.Text)
                oForm.mnuVisible.PerformClick()
                Assert.True(oForm.Visible)
                ' Closing the options window only hides it: afterwards the form is neither
                ' disposed nor visible.
                oForm.Close()
                Assert.False(oForm.IsDisposed OrElse oForm.Visible)
                ' A double click on the tray icon has no public trigger, so its non-public handler
                ' is invoked directly.
                Raise(oForm.icoSysTray, "OnDoubleClick", EventArgs.Empty)
                Assert.True(oForm.Visible)
                Assert.Equal("Hide Options", oForm.mnuVisible.Text)
            End Sub)
    End Sub

    <Fact> Sub RegistrationRefusesEveryKey()
        Run(Sub(oForm)
                Dim answers As New List(Of String)
                ' OnRegister runs from the timer tick while the registration screen is modal. The
                ' message is cleared before each click so that each answer reflects that click
                ' alone, and Visible shows whether the screen stayed open.
                OnRegister = Sub(oRegister)
                                 For Each sKey As String In {"ABCD-EFGH-IJKL-MNOP", ""}
                                     oRegister.lblMessage.Text = ""
                                     oRegister.txtKey.Text = sKey
                                     oRegister.btnRegister.PerformClick()
                                     answers.Add(oRegister.lblMessage.Text & If(oRegister.Visible, " (open)", ""))
                                 Next
                             End Sub
                oForm.mnuRegistration.PerformClick()
                Assert.Equal({"This registration key is not valid. (open)", "This registration key is not valid. (open)"}, answers)
                Assert.False(oForm.ActiveLock1.RegisteredUser)
            End Sub)
    End Sub

    <Fact> Sub AboutShowsTitleAndVersion()
        Run(Sub(oForm)
                oForm.mnuAbout.PerformClick()
                ' The registration screen from the start comes first in Said, so the About text is
                ' the last entry.
                Assert.Equal("Desktop Decorations Version " & GetType(frmMain).Assembly.GetName().Version.ToString(), Said.Last())
            End Sub)
    End Sub

    <Fact> Sub ExitFromMenuOrTrayEndsTheProgram()
        Run(Sub(oForm)
                oForm.ComboBox2.SelectedIndex = 0
                oForm.mnuExit.PerformClick()
                Assert.True(oForm.IsDisposed)
                ' The default of 2 means that reading 0 proves Exit saved the size chosen just
                ' before it.
                Assert.Equal(0, Settings().GetSettingInt("Settings", "Size", 2))
                Dim oAgain As frmMain = Start()
                oAgain.mnuExitContext.PerformClick()
                Assert.True(oAgain.IsDisposed)
            End Sub)
    End Sub

    <Fact> Sub StyleAndSizeComeBackAtTheNextStart()
        Run(Sub(oForm)
                oForm.ComboBox1.SelectedIndex = 1
                oForm.ComboBox2.SelectedIndex = 3
                oForm.CheckBox2.Checked = False
                oForm.btnApply.PerformClick()
                ' Settle lets the save finish, because the form is then disposed without going
                ' through Exit.
                Settle()
                oForm.Dispose()
                Dim oAgain As frmMain = Start()
                Assert.Equal("Classic Style", oAgain.ComboBox1.Text)
                Assert.Equal("Large", oAgain.ComboBox2.Text)
                ' the trial keeps its own choice of lights
                Assert.True(oAgain.CheckBox2.Checked)
            End Sub)
    End Sub

    <Fact> Sub LinkOpensTheWebSiteInTheBrowser()
        Dim sFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "desktop-decorations-browser")).FullName
        Dim sOpened As String = Path.Combine(sFolder, "opened")
        File.Delete(sOpened)
        ' A script named xdg-open, placed first on PATH, writes its arguments to a file instead of
        ' opening a browser.
        File.WriteAllText(Path.Combine(sFolder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > " & sOpened & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(sFolder, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", sFolder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Run(Sub(oForm)
                Raise(oForm.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(oForm.LinkLabel1.Links(0)))
                ' The link is opened by another process, so the file is polled for up to 5
                ' seconds: 50 tries of 100 ms each.
                For i As Integer = 1 To 50
                    If File.Exists(sOpened) Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                Assert.Equal("http://www.festive-screens.example", File.ReadAllText(sOpened).Trim())
            End Sub)
    End Sub

End Class
