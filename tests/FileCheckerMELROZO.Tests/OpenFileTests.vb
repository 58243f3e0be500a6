''' <summary>
''' Checks that the Open File menu item passes the selected drawing's full path to the desktop
''' opener found on PATH. The test writes a shell script named xdg-open into a bin folder beside the
''' project and puts that folder first on PATH. The script writes its first argument to a file,
''' which the test then reads. Finally restores the old PATH.
''' </summary>
Public Class OpenFileTests

    ''' <summary>
    ''' A row's context menu Open File starts the desktop's opener: a stand-in xdg-open, first on
    ''' PATH, records its argument.
    ''' </summary>
    <Fact>
    Sub OpenFileStartsTheDesktopsOpenerOnTheRowsFile()
        Dim proj = MakeProject("roadway/xyz99.dwg", "x")
        Dim bin = Path.Combine(Path.GetDirectoryName(proj), "bin")
        Dim record = Path.Combine(bin, "arg")
        Directory.CreateDirectory(bin)
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > """ & record & """" & vbLf)
        ' chmod makes the script executable, so the PATH lookup can run it.
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Try
            Using f As frmMain = NewMainForm()
                OpenThroughMenu(f, proj)
                f.TabControlMain.SelectedTab = f.TabPageDrawingFiles
                f.SelectedListViewItem = f.ListViewDrawingFileNames.Items(0)
                f.MenuItemOpenFile.PerformClick()
                Assert.Equal("Ready", f.StatusBar1.Text)
            End Using
            ' The opener runs as a separate process, so the test polls for up to 10 seconds until
            ' the record file exists.
            Dim waited = Stopwatch.StartNew
            Do Until File.Exists(record) OrElse waited.ElapsedMilliseconds > 10000
                Threading.Thread.Sleep(50)
            Loop
            Assert.Equal(Path.Combine(proj, "roadway", "xyz99.dwg"), File.ReadAllText(record))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

End Class
