<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts its own copy of the program and finds its windows through
''' Application.OpenForms, which the whole process shares. That is why the assembly turns off
''' parallel test runs.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub OpensWithTheFirstArgumentInPath()
        ' Only the first argument fills the path. The second, "/tmp/second", is ignored.
        Using program As New RunningProgram("/tmp/first", "/tmp/second")
            Dim w = program.Window
            Assert.Equal("Launch", program.Ui(Function() w.Text))
            Assert.Equal("/tmp/first", program.Ui(Function() w.txtPath.Text))
            ' Enter clicks Run and Escape clicks Exit, since these are the form's accept and
            ' cancel buttons.
            Assert.Same(w.cmdRun, program.Ui(Function() w.AcceptButton))
            Assert.Same(w.cmdExit, program.Ui(Function() w.CancelButton))
        End Using
        ' With no argument at all, the path starts empty.
        Using program As New RunningProgram()
            Assert.Equal("", program.Ui(Function() program.Window.txtPath.Text))
        End Using
    End Sub

    <Fact>
    Public Sub BrowseAndDoubleClickFillPathAndCancelEmptiesIt()
        ' GetTempFileName creates a real file, so the chosen path exists on disk.
        Dim chosen = IO.Path.GetTempFileName()
        Using program As New RunningProgram()
            Dim w = program.Window
            program.Ui(Sub() w.txtParams.Text = "old")
            ' Browse opens a modal window, so the click is posted with Start.
            program.Start(Sub() w.cmdBrowse.PerformClick())
            Dim dialog = program.OtherWindow()
            Assert.Equal("Open File", program.Ui(Function() dialog.Text))
            program.Ui(Sub()
                           ' This picks the control whose exact type is ComboBox, not a derived
                           ' type, and whose text is empty. Single throws if none or several
                           ' match.
                           dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = chosen
                           dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open").PerformClick()
                       End Sub)
            ' The path changes only after the posted click's dialog returns, so this polls instead
            ' of asserting at once.
            RunningProgram.WaitFor(Function() program.Ui(Function() w.txtPath.Text = chosen))
            ' Choosing a file also clears the parameters, here "old".
            Assert.Equal("", program.Ui(Function() w.txtParams.Text))

            program.Ui(Sub() w.txtParams.Text = "old")
            ' Raise calls the protected OnDoubleClick by reflection, so the double-click opens the
            ' same dialog as Browse.
            program.Start(Sub() RunningProgram.Raise(w.txtPath, "OnDoubleClick", EventArgs.Empty))
            dialog = program.OtherWindow()
            program.Ui(Sub() dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Cancel").PerformClick())
            ' Cancel leaves the path empty rather than keeping the earlier choice.
            RunningProgram.WaitFor(Function() program.Ui(Function() w.txtPath.Text = ""))
            Assert.Equal("", program.Ui(Function() w.txtParams.Text))
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFileFillsPathAndOtherDataIsRefused()
        Using program As New RunningProgram()
            Dim w = program.Window
            ' The drag carries two file names, /tmp/a.exe and /tmp/b.exe, and only the first is
            ' expected in the path.
            Dim files As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {"/tmp/a.exe", "/tmp/b.exe"}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            program.Ui(Sub() RunningProgram.Raise(w.txtPath, "OnDragEnter", files))
            ' The handler sets Effect on the same args object, so the test reads it back here.
            Assert.Equal(DragDropEffects.Copy, files.Effect)
            program.Ui(Sub() RunningProgram.Raise(w.txtPath, "OnDragDrop", files))
            Assert.Equal("/tmp/a.exe", program.Ui(Function() w.txtPath.Text))

            Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "/tmp/c.exe"), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            program.Ui(Sub() RunningProgram.Raise(w.txtPath, "OnDragEnter", text))
            ' Plain text is refused with None, even though it looks like a path.
            Assert.Equal(DragDropEffects.None, text.Effect)
            program.Ui(Sub() RunningProgram.Raise(w.txtPath, "OnDragDrop", text))
            ' Dropping text anyway leaves the path at /tmp/a.exe.
            Assert.Equal("/tmp/a.exe", program.Ui(Function() w.txtPath.Text))
        End Using
    End Sub

    <Fact>
    Public Sub RunStartsTheProgramWithItsParametersAndShowsItsPid()
        ' The script writes its PID and its arguments beside itself, then runs on for a second.
        Dim script = IO.Path.GetTempFileName()
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$$ $*"" > ""$0.out""" & vbLf & "sleep 1" & vbLf)
        ' The script is made executable so it can be run directly. This needs /bin/sh and chmod on
        ' the machine.
        Process.Start("chmod", "+x " & script).WaitForExit()
        Using program As New RunningProgram(script)
            Dim w = program.Window
            ' With empty parameters the script writes only its PID, so Split gives one element and
            ' the check below falls back to "".
            For Each parameters In {"", "one two"}
                IO.File.Delete(script & ".out")
                program.Ui(Sub() w.txtParams.Text = parameters)
                program.Start(Sub() w.cmdRun.PerformClick())
                ' The handler holds the UI thread while the program runs: read from here.
                Dim title = RunningProgram.WaitFor(Function() If(w.Text.StartsWith("Launch PID: "), w.Text, Nothing))
                ' Run stays disabled while the started program is still running.
                Assert.False(w.cmdRun.Enabled)
                ' Once the title is back to "Launch", the script has ended and its output file is
                ' complete.
                RunningProgram.WaitFor(Function() w.Text = "Launch")
                ' Splitting with a limit of 2 keeps the arguments together. For example, "1234 one
                ' two" gives "1234" and "one two".
                Dim written = IO.File.ReadAllText(script & ".out").Trim().Split({" "c}, 2)
                Assert.Equal("Launch PID: " & written(0), title)
                Assert.Equal(parameters, If(written.Length > 1, written(1), ""))
                Assert.True(program.Ui(Function() w.cmdRun.Enabled))
                ' After each run the parameters are cleared for the next one.
                Assert.Equal("", program.Ui(Function() w.txtParams.Text))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RunOnAMissingPathWarnsAndClearsParameters()
        ' This path does not exist, so Run shows a message box titled "Launch" instead of starting
        ' anything.
        Using program As New RunningProgram("/nonexistent/launch-test")
            Dim w = program.Window
            program.Ui(Sub() w.txtParams.Text = "one")
            program.Start(Sub() w.cmdRun.PerformClick())
            Dim box = program.OtherWindow()
            Assert.Equal("Launch", program.Ui(Function() box.Text))
            ' The message box must have exactly one button, or Single throws.
            program.Ui(Sub() box.Controls.OfType(Of Button)().Single().PerformClick())
            program.WaitClosed(box)
            Assert.Equal("", program.Ui(Function() w.txtParams.Text))
            Assert.Equal("Launch", program.Ui(Function() w.Text))
            Assert.True(program.Ui(Function() w.cmdRun.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub AlwaysOnTopTicksTopMostOnAndOff()
        Using program As New RunningProgram()
            Dim w = program.Window
            program.Ui(Sub() w.chkTopmost.Checked = True)
            Assert.True(program.Ui(Function() w.TopMost))
            program.Ui(Sub() w.chkTopmost.Checked = False)
            Assert.False(program.Ui(Function() w.TopMost))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndEndsTheProgram()
        Using program As New RunningProgram()
            program.Ui(Sub() program.Window.cmdExit.PerformClick())
            ' Ended waits up to 15 seconds for the UI thread to finish. True means Main returned
            ' after the window closed.
            Assert.True(program.Ended())
            Assert.True(program.Window.IsDisposed)
        End Using
    End Sub
End Class
