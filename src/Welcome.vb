' Registers a chosen program to start automatically by writing a value under the Run or RunOnce
' registry key, for the current user or for the whole machine. A path comes either from the Browse
' dialog or from typing, and typing restarts the ProgramPathWait timer so the file is checked only
' once typing pauses. StatusPicBox.Tag holds the shared state string ("ProgressCircle", "RedX",
' "CheckMark" or "") that the handlers read to decide whether Start is enabled. Start writes the
' entry, reports the result and restarts the application.
Imports System.IO
Imports Microsoft.Win32

Public Class Welcome

    Private Sub Welcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        Me.STCurrentUser.Text = Me.STCurrentUser.Text & " (" & System.Environment.UserName & ")"
        ' The all-users option writes under LocalMachine, so it is disabled when
        ' Functions.IsUserAdministrator returns False.
        If Functions.IsUserAdministrator() = False Then
            Me.STAllUsers.Enabled = False
            Me.STAllUsers.Text = Me.STAllUsers.Text & " (You are not an administrator)"
        End If
    End Sub

    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click
        Dim RegKey As RegistryKey = Nothing
        Try
            ' Open correct hive for user/machine, creating the key where it is missing.
            If STCurrentUser.Checked = True Then
                If SUTimeEveryTime.Checked = True Then
                    RegKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                ElseIf SUTimeOnce.Checked = True Then
                    RegKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce")
                End If
            ElseIf STAllUsers.Checked = True Then
                If SUTimeEveryTime.Checked = True Then
                    RegKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                ElseIf SUTimeOnce.Checked = True Then
                    RegKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce")
                End If
            End If
            ' The value name is the title and the data is the path, so a second entry with the
            ' same title replaces the earlier one.
            RegKey.SetValue(Me.ProgramTitle.Text, Me.ProgramPath.Text)
            RegKey.Close()
        Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is System.Security.SecurityException
            ' Without write access to the key, nothing is saved: say so and keep the form as it is.
            MessageBox.Show("Could not add " + Me.ProgramTitle.Text + ": " + ex.Message)
            Exit Sub
        End Try
        Dim RunTime As String
        RunTime = ""
        Dim RunUser As String
        RunUser = ""
        If Me.STCurrentUser.Checked = True Then
            RunUser = " for your user"
        ElseIf Me.STAllUsers.Checked = True Then
            RunUser = " for all users"
        End If

        If Me.SUTimeEveryTime.Checked = True Then
            RunTime = " every time you start your computer"
        ElseIf Me.SUTimeOnce.Checked = True Then
            RunTime = " once"
        End If
        MessageBox.Show("Done! " + Me.ProgramTitle.Text + " will be started" + RunTime + RunUser)
        ' Restarting reloads the form, which clears every field and option for the next entry.
        Application.Restart()
    End Sub
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click
        DialogResult = SelectFile.ShowDialog()
        If DialogResult = DialogResult.OK Then
            Me.ProgramPath.Text = Me.SelectFile.FileName
            Dim ProgramInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Me.ProgramPath.Text)
            Me.ProgramTitle.Text = ProgramInfo.ProductName
            ' Setting ProgramPath above raised TextChanged, which restarted the timer and showed
            ' the progress image. Stopping the timer here drops that pending check because the
            ' dialog already picked an existing file.
            Me.ProgramPathWait.Stop()
            Me.StatusPicBox.Image = My.Resources.CheckMark()
            Me.StatusPicBox.Tag = "CheckMark"
            ' ProductName is empty for files without version information. For example,
            ' "C:\Tools\app.exe" falls back to "app".
            If Me.ProgramTitle.Text = "" Then
                Me.ProgramTitle.Text = Path.GetFileNameWithoutExtension(SelectFile.FileName)
            End If
            Me.Start.Enabled = True
        End If
    End Sub

    Private Sub ProgramPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramPath.TextChanged
        ' The image is swapped only on entering the progress state, not on every keystroke.
        If Me.StatusPicBox.Tag = "ProgressCircle" Then
        Else
            Me.StatusPicBox.Image = My.Resources.ProgressCircle
            Me.StatusPicBox.Tag = "ProgressCircle"
            Me.Start.Enabled = False
        End If

        ' Stop then Start resets the interval, so the check waits until typing pauses.
        Me.ProgramPathWait.Stop()
        Me.ProgramPathWait.Start()

        ' An empty path cancels the check and clears the status. Start stays disabled.
        If Me.ProgramPath.Text = "" Then
            Me.ProgramPathWait.Stop()
            Me.StatusPicBox.Image = Nothing
            Me.StatusPicBox.Tag = ""
        End If

    End Sub

    Private Sub ProgramPathWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramPathWait.Tick
        If My.Computer.FileSystem.FileExists(Me.ProgramPath.Text) = False Then
            Me.StatusPicBox.Image = My.Resources.RedX
            Me.StatusPicBox.Tag = "RedX"
        Else
            Me.StatusPicBox.Image = My.Resources.CheckMark
            Me.StatusPicBox.Tag = "CheckMark"
            Dim ProgramInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Me.ProgramPath.Text)
            If ProgramInfo.ProductName = "" Then
                Me.ProgramTitle.Text = Path.GetFileNameWithoutExtension(Me.ProgramPath.Text)
            Else
                Me.ProgramTitle.Text = ProgramInfo.ProductName
            End If
            ' Stopping the timer after success keeps it from overwriting a title the user edits
            ' afterwards.
            Me.ProgramPathWait.Stop()
            Me.Start.Enabled = True
        End If
    End Sub

    Private Sub ProgramTitle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramTitle.TextChanged
        ' Start needs a checked path plus a non-empty title and path. Clearing the title disables
        ' it even after a successful check.
        If Me.StatusPicBox.Tag = "RedX" Or Me.StatusPicBox.Tag = "ProgressCircle" Or Me.ProgramTitle.Text = "" Or Me.ProgramPath.Text = "" Then
            Me.Start.Enabled = False
        Else
            Me.Start.Enabled = True
        End If
    End Sub
End Class
