''' <summary>
''' A small launcher form that starts a program typed, browsed to, dropped onto the path box or
''' passed as the first command-line argument, optionally with arguments. Running it blocks inside
''' the Run handler, polling the child by its process id until it exits, while the title shows that
''' id and the Run button stays disabled. Afterwards the process object is disposed, the arguments
''' box is cleared and Run is re-enabled, whether or not starting succeeded. The topmost checkbox
''' drives the form's TopMost setting.
''' </summary>
Public Class frmMain

    Private Sub subBrowseDialog()
        ' The name is cleared first so a cancelled dialog returns an empty name, which then clears
        ' the path box; the arguments box is always cleared, since old arguments belong to the
        ' previous file.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        txtPath.Text = OpenFileDialog1.FileName
        txtParams.Text = ""
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        subBrowseDialog()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Dim intProcessID As Integer
        Dim myProcess As New Process

        Try
            If txtParams.Text = "" Then
                myProcess.StartInfo.FileName = txtPath.Text
                ' When Start reports no new process, the wait loop is skipped but the cleanup
                ' after the Try still runs.
                If Not myProcess.Start() Then Exit Try
                intProcessID = myProcess.Id
            Else
                myProcess.StartInfo.FileName = txtPath.Text
                myProcess.StartInfo.Arguments = txtParams.Text
                If Not myProcess.Start() Then Exit Try
                intProcessID = myProcess.Id
            End If

            ' The process is looked up again by id on each pass, so the loop ends once that id
            ' reports it has exited.
            Do While Process.GetProcessById(intProcessID).HasExited = False
                cmdRun.Enabled = False
                Me.Text = "Launch PID: " & intProcessID
            Loop
            Me.Text = "Launch"


        Catch ex As Exception
            MsgBox("An error was found while trying to execute your file." & vbCr & "Check your path and/or parameters to see if they are correctly typed." & vbCr & vbCr & "Please consider to provide feedback.", MsgBoxStyle.Exclamation)
        End Try
        myProcess.Dispose()

        txtParams.Text = ""
        cmdRun.Enabled = True
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        ' TopMost is switched off while the modal about box is open and restored however it closes.
        If chkTopmost.Checked Then
            Me.TopMost = False
        End If

        frmAbout.ShowDialog()
        If chkTopmost.Checked Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub txtPath_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPath.DoubleClick
        subBrowseDialog()
    End Sub

    Private Sub txtPath_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtPath.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first dropped file is used when several are dropped.
            Dim filenames() As String = e.Data.GetData(DataFormats.FileDrop)
            txtPath.Text = filenames(0)
        End If
    End Sub

    Private Sub txtPath_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtPath.DragEnter
        ' The drop is accepted as a copy only for file drops.
        If (e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop)) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Places the form 158 pixels above the bottom of the primary screen's working area and 5
        ' pixels in from its left edge; with a bottom of 1040 the top becomes 882.
        Me.Top = Screen.PrimaryScreen.WorkingArea.Bottom - 158
        Me.Left = Screen.PrimaryScreen.WorkingArea.Left + 5

        Me.AcceptButton = cmdRun
        Me.CancelButton = cmdExit

        ' With no arguments the upper bound is -1, giving an empty array before it is set to
        ' Nothing.
        Dim arrArgs(My.Application.CommandLineArgs.Count - 1) As String

        If My.Application.CommandLineArgs.Count = 0 Then
            arrArgs = Nothing
        Else
            My.Application.CommandLineArgs.CopyTo(arrArgs, 0)
            txtPath.Text = arrArgs(0)
        End If
    End Sub

    Private Sub chkTopmost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTopmost.CheckedChanged
        If chkTopmost.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
    End Sub

    Private Sub txtParams_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtParams.KeyPress

    End Sub
End Class
