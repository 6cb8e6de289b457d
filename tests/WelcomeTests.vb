Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Exercises the Welcome form two ways: in this process, by setting its controls and reading back
''' their state, and as the built program on a display of its own, by typing and clicking with
''' xdotool and then checking the registry value it wrote.
''' </summary>
Public Class WelcomeTests

    ' Opens this process's connection to xvfb-run's display before a test starts processes of its
    ' own: opened right after a test has ended its own display, it now and then failed.
    Shared Sub New()
        Application.DoEvents()
    End Sub

    ' Pumps the window's messages, so that its timer ticks, until the condition holds or ten
    ' seconds have passed.
    Private Shared Sub WaitFor(ByVal Condition As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(10)
        ' The deadline is fixed once, before the loop. On a timeout the loop simply returns, so
        ' each caller's next assertion is what reports the failure.
        Do Until Condition() OrElse Now > Until
            Application.DoEvents()
            ' At 50 ms per round, the ten seconds allow about two hundred rounds of message
            ' pumping.
            Thread.Sleep(50)
        Loop
    End Sub

    <Fact>
    Public Sub StartShowsTheUserAndWhetherAllUsersMayBeChosen()
        Using Window As New Welcome()
            Window.Show()
            ' For a user named ann, this expects "Current User (ann)".
            Assert.Equal("Current User (" & Environment.UserName & ")", Window.STCurrentUser.Text)
            Dim IsAdministrator As Boolean = Functions.IsUserAdministrator()
            ' Comparing against the real role lets the test pass whether it runs as root or as a
            ' plain user.
            Assert.Equal(IsAdministrator, Window.STAllUsers.Enabled)
            Assert.Equal(If(IsAdministrator, "All Users", "All Users (You are not an administrator)"), Window.STAllUsers.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypedPathIsCheckedTwoSecondsAfterTyping()
        ' GetTempFileName creates the empty file, so the path exists when the form checks it.
        Dim Program As String = Path.GetTempFileName()
        Using Window As New Welcome()
            Window.Show()
            Window.ProgramPath.Text = Program
            ' Straight after typing, the path is not yet checked: the status still shows
            ' ProgressCircle and Start stays disabled.
            Assert.Equal("ProgressCircle", Window.StatusPicBox.Tag)
            Assert.False(Window.Start.Enabled)
            ' The title is the file name without its extension, so /tmp/tmp1A.tmp gives "tmp1A".
            WaitFor(Function() Window.StatusPicBox.Tag = "CheckMark")
            Assert.Equal(Path.GetFileNameWithoutExtension(Program), Window.ProgramTitle.Text)
            Assert.True(Window.Start.Enabled)

            ' A file with a product name gives that name as the title.
            Window.ProgramPath.Text = GetType(Object).Assembly.Location
            WaitFor(Function() Window.StatusPicBox.Tag = "CheckMark")
            Assert.Equal("Mono Common Language Infrastructure", Window.ProgramTitle.Text)

            Window.ProgramPath.Text = Program & ".missing"
            WaitFor(Function() Window.StatusPicBox.Tag = "RedX")
            ' This is checked again because WaitFor returns even when its condition never held.
            Assert.Equal("RedX", Window.StatusPicBox.Tag)
            Assert.False(Window.Start.Enabled)
            ' A missing file leaves the ProgramPathWait timer enabled.
            Assert.True(Window.ProgramPathWait.Enabled)

            ' Emptying the path takes effect at once: the image is cleared and the timer stops,
            ' with no wait.
            Window.ProgramPath.Text = ""
            Assert.Null(Window.StatusPicBox.Image)
            Assert.False(Window.ProgramPathWait.Enabled)
        End Using
        ' The file is deleted only after the window has been disposed.
        File.Delete(Program)
    End Sub

    <Fact>
    Public Sub StartNeedsATitleAndACheckedPath()
        Dim Program As String = Path.GetTempFileName()
        Using Window As New Welcome()
            Window.Show()
            Window.ProgramPath.Text = Program
            Window.ProgramTitle.Text = "Title"
            ' A title alone is not enough: Start waits until the path check has finished.
            Assert.False(Window.Start.Enabled)
            WaitFor(Function() Window.Start.Enabled)
            Window.ProgramTitle.Text = ""
            ' Clearing or restoring the title changes Start at once, without a new path check.
            Assert.False(Window.Start.Enabled)
            Window.ProgramTitle.Text = "Title"
            Assert.True(Window.Start.Enabled)
        End Using
        File.Delete(Program)
    End Sub

    ' The built AutoEX.exe on an Xvfb display of the test's own, driven with xdotool. Ending the
    ' display ends the program with it, also once the program has restarted itself; -noreset keeps
    ' the display open to xdotool while the program restarts.
    Private Class Desktop
        Implements IDisposable

        Private ReadOnly Server As Process
        Private ReadOnly Display As String
        Public ReadOnly Program As Process

        Public Sub New()
            ' With -displayfd 1, Xvfb picks a free display and prints its number on the redirected
            ' standard output.
            Server = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -noreset -screen 0 1024x768x24") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Display = ":" & Server.StandardOutput.ReadLine()
            ' CodeBase is a file URI, and LocalPath turns it into the assembly path that mono
            ' runs.
            Dim ProgramInfo As New ProcessStartInfo("mono", New Uri(GetType(Welcome).Assembly.CodeBase).LocalPath) With {.UseShellExecute = False}
            ProgramInfo.EnvironmentVariables("DISPLAY") = Display
            Program = Process.Start(ProgramInfo)
        End Sub

        ' Runs xdotool for at most twenty seconds and returns what it printed.
        Public Function Run(ByVal Arguments As String) As String
            Dim Info As New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Info.EnvironmentVariables("DISPLAY") = Display
            Using Tool As Process = Process.Start(Info)
                ' Output is read while the tool runs, so a full pipe cannot block it. Result waits
                ' until the stream closes, including after a kill.
                Dim Output As Task(Of String) = Tool.StandardOutput.ReadToEndAsync()
                If Not Tool.WaitForExit(20000) Then Tool.Kill()
                Return Output.Result.Trim()
            End Using
        End Function

        ' Clicks the control whose text is Text, once it is shown.
        Public Sub Click(ByVal Text As String)
            ' The name is an anchored regular expression, so callers escape special characters, as
            ' in "Browse\.\.\.". Only the first window id that search prints is used.
            Dim Id As String = Run("search --sync --onlyvisible --name ""^" & Text & "$""").Split(ControlChars.Lf)(0)
            Run("mousemove --window " & Id & " 10 10 click 1")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Killing Xvfb also ends the program, and waiting for it means the display is gone
            ' before the next test starts.
            Server.Kill()
            Server.WaitForExit()
        End Sub
    End Class

    <Fact>
    Public Sub BrowsePicksTheProgramToAdd()
        ' The process id in the name keeps concurrent runs apart; for process 1234 the title is
        ' "AutoEXBrowse1234".
        Dim Program As String = Path.Combine(Path.GetTempPath(), "AutoEXBrowse" & Process.GetCurrentProcess().Id & ".sh")
        Dim Title As String = Path.GetFileNameWithoutExtension(Program)
        File.WriteAllText(Program, "")
        Using Screen As New Desktop()
            Screen.Click("Browse\.\.\.")
            Screen.Run("search --sync --name ^Open$")
            Screen.Run("type --delay 20 " & Program)
            Screen.Run("key Return")
            Thread.Sleep(1000)
            Screen.Click("Start")
            Screen.Run("search --sync --name ^OK$")
            Screen.Run("key Return")
            Assert.True(Screen.Program.WaitForExit(20000))
        End Using
        Using Run As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            ' The Run value is named after the title and holds the program's path. It is deleted
            ' so that later runs start without it.
            Assert.Equal(Program, Run.GetValue(Title))
            Run.DeleteValue(Title)
        End Using
        File.Delete(Program)
    End Sub

    <Fact>
    Public Sub StartAddsTheEntryAndRestarts()
        Dim Program As String = Path.Combine(Path.GetTempPath(), "AutoEXOnce" & Process.GetCurrentProcess().Id & ".sh")
        Dim Title As String = Path.GetFileNameWithoutExtension(Program)
        File.WriteAllText(Program, "")
        ' The program creates the RunOnce key where it is missing.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\RunOnce", False)
        Using Screen As New Desktop()
            Screen.Click("Once")
            Screen.Run("key Tab")
            Screen.Run("type --delay 20 " & Program)
            ' Three seconds is longer than the two-second path check, so Start is enabled by the
            ' time Return is pressed.
            Thread.Sleep(3000)
            Screen.Run("key Return")
            Screen.Run("search --sync --name ^OK$")
            Screen.Run("key Return")
            Assert.True(Screen.Program.WaitForExit(20000))
            ' The first process has exited, so a Welcome window found now belongs to the restarted
            ' program. Search prints its id, which is not empty.
            Assert.NotEqual("", Screen.Run("search --sync --name ""^AutoEx: Welcome$"""))
        End Using
        ' The RunOnce key exists again only because the program created it.
        Using RunOnce As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\RunOnce", True)
            Assert.Equal(Program, RunOnce.GetValue(Title))
            RunOnce.DeleteValue(Title)
        End Using
        File.Delete(Program)
    End Sub
End Class
