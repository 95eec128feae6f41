''' <summary>
''' Tests the About box, opened from the main window. Each test clicks the About button through
''' Start, because the click blocks the UI thread until the box closes. It finds the box with
''' OtherWindow and closes it. Then it waits with WaitClosed before checking TopMost on the main
''' window.
''' </summary>
Public Class AboutBoxTests

    Private Shared Function OpenAbout(program As RunningProgram) As frmAbout
        ' The click is posted rather than invoked, so this returns at once and OtherWindow can
        ' poll for the box.
        program.Start(Sub() program.Window.cmdAbout.PerformClick())
        Return program.OtherWindow()
    End Function

    <Fact>
    Public Sub AboutShowsTitleProductAndVersion()
        Using program As New RunningProgram()
            Dim about = OpenAbout(program)
            Assert.Equal("About Launch", program.Ui(Function() about.Text))
            Assert.Equal("Launch", program.Ui(Function() about.lblProgramName.Text))
            Assert.Equal("Version 1.0.0.0", program.Ui(Function() about.lblVersion.Text))
            program.Ui(Sub() about.OKButton.PerformClick())
            program.WaitClosed(about)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAboutRestoresAlwaysOnTopOnlyWhenTicked()
        Using program As New RunningProgram()
            Dim w = program.Window
            program.Ui(Sub() w.chkTopmost.Checked = True)
            ' Closing by OK and closing by Escape must both turn TopMost back on while the box is
            ' ticked.
            For Each close As Action(Of frmAbout) In {
                    Sub(about As frmAbout) about.OKButton.PerformClick(),
                    Sub(about As frmAbout) RunningProgram.Raise(about, "ProcessDialogKey", Keys.Escape)}
                Dim about = OpenAbout(program)
                Assert.False(program.Ui(Function() w.TopMost))
                program.Ui(Sub() close(about))
                program.WaitClosed(about)
                Assert.True(program.Ui(Function() w.TopMost))
            Next

            ' With the box unticked, closing the About box must leave TopMost off.
            program.Ui(Sub() w.chkTopmost.Checked = False)
            Dim unticked = OpenAbout(program)
            program.Ui(Sub() unticked.OKButton.PerformClick())
            program.WaitClosed(unticked)
            Assert.False(program.Ui(Function() w.TopMost))
        End Using
    End Sub
End Class
