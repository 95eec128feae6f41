' Fills an about dialog's caption, product name and version from the application's assembly info
' when it loads. On OK, it restores the main form's always-on-top state if that form's checkbox is
' ticked, then closes.
Imports System.IO

Public NotInheritable Class frmAbout

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            ' An empty title falls back to the assembly name, with any extension removed.
            applicationTitle = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.lblProgramName.Text = My.Application.Info.ProductName
        Me.lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' TopMost is only ever set to True here and never cleared.
        If frmMain.chkTopmost.Checked Then
            frmMain.TopMost = True
        End If
        Me.Close()
    End Sub

    Private Sub lblWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebsite.LinkClicked
        System.Diagnostics.Process.Start("http://www.sampleapps.example")
    End Sub
End Class
