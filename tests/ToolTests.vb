Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>What every tool window shares: Stop, and the button that opens its log.</summary>
Public Class ToolTests
    Inherits UiTest

    <Fact>
    Public Sub StopEndsALongRunWithTheBarAtZeroAndNoMessage()
        ' Five thousand empty files make clearing slow enough to stop it midway. The run is
        ' stopped once the log names a file from this folder.
        Dim seeded = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "seeded")).FullName
        For n = 1 To 5000
            File.WriteAllText(Path.Combine(seeded, n & ".tmp"), "")
        Next
        Dim cache = Open(Of wpt.Form1)("Cache2Trash")
        StopRun(cache.Button1, cache.Button3, cache.ProgressBar1, "C:\ccache.txt", "Deleted file - " & seeded)
        ' Some but not all of the files must be gone, and the count must not change a second
        ' later, so deletion really stopped.
        Dim left = Directory.GetFiles(seeded).Length
        Threading.Thread.Sleep(1000)
        Assert.InRange(left, 1, 4999)
        Assert.Equal(left, Directory.GetFiles(seeded).Length)
        Directory.Delete(seeded, True)
        Dim check = Open(Of wpt.Form2)("DiskCheck")
        check.TextBox1.Text = "C:"
        ' Each remaining tool is stopped once its log shows an early phase: Stage 1 for the disk
        ' check, Determining for conversion and Pass 1 for defragmentation.
        StopRun(check.Button1, check.Button3, check.ProgressBar1, "C:\wpterrlog.txt", "Stage 1")
        Dim conv = Open(Of wpt.Form3)("Convert to NTFS")
        conv.ComboBox1.Text = "C:"
        StopRun(conv.Button1, conv.Button3, conv.ProgressBar1, "C:\conlog.txt", "Determining")
        Dim defr = Open(Of wpt.Form6)("Defragment Drives")
        defr.ComboBox1.Text = "C:"
        StopRun(defr.Button1, defr.Button3, defr.ProgressBar1, "C:\defragwptlog2.txt", "Pass 1")
        ' Stopping must not show a completion box for any of the four tools.
        Assert.DoesNotContain(Boxes, Function(b) b.StartsWith("Task Completed"))
    End Sub

    ''' <summary>
    ''' Starts a run, waits until its log contains the shown text, then clicks Stop. The run must
    ''' end with start enabled again, the bar at zero and the log unchanged a second later, so
    ''' nothing keeps writing to it.
    ''' </summary>
    Private Sub StopRun(ByVal start As Button, ByVal [stop] As Button, ByVal bar As ProgressBar, ByVal log As String, ByVal shown As String)
        ' Deleting the log first makes sure the awaited text comes from this run and not an
        ' earlier one.
        File.Delete(log)
        start.PerformClick()
        Pump(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains(shown))
        [stop].PerformClick()
        Pump(Function() start.Enabled)
        Assert.Equal(0, bar.Value)
        Dim written = File.ReadAllText(log)
        Threading.Thread.Sleep(1000)
        Assert.Equal(written, File.ReadAllText(log))
    End Sub

    <Fact>
    Public Sub EachToolKeepsItsSettingsWhenOpenedAgain()
        ' Each tool gets non-default settings, is closed, and is reopened through the main window,
        ' and every value must survive the reopen.
        Dim check = Open(Of wpt.Form2)("DiskCheck")
        check.ComboBox1.SelectedIndex = 2
        check.TextBox1.Text = "D:"
        check.FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Personal
        check.FolderBrowserDialog1.SelectedPath = "/tmp"
        Dim conv = Open(Of wpt.Form3)("Convert to NTFS")
        conv.ComboBox1.SelectedIndex = 3
        Dim defr = Open(Of wpt.Form6)("Defragment Drives")
        defr.ComboBox1.SelectedIndex = 4
        For Each tool As Form In {check, conv, defr}
            tool.Close()
        Next
        check = Open(Of wpt.Form2)("DiskCheck")
        Assert.Equal(2, check.ComboBox1.SelectedIndex)
        Assert.Equal("D:", check.TextBox1.Text)
        Assert.Equal(Environment.SpecialFolder.Personal, check.FolderBrowserDialog1.RootFolder)
        Assert.Equal("/tmp", check.FolderBrowserDialog1.SelectedPath)
        Assert.Equal(3, Open(Of wpt.Form3)("Convert to NTFS").ComboBox1.SelectedIndex)
        Assert.Equal(4, Open(Of wpt.Form6)("Defragment Drives").ComboBox1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ViewLogOpensEachToolsLogInNotepad()
        Dim recorder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "recorder")).FullName
        Dim asked = Path.Combine(recorder, "asked")
        ' A stub named notepad, placed first on PATH, appends each argument it receives to the
        ' asked file, one per line, so the test sees which log each View Log button opens.
        File.WriteAllText(Path.Combine(recorder, "notepad"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$1"" >> """ & asked & """" & vbLf)
        ' The stub must be executable, otherwise the launcher cannot run it.
        Process.Start("chmod", "+x """ & Path.Combine(recorder, "notepad") & """").WaitForExit()
        Dim searched = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", recorder & ":" & searched)
        Try
            Dim buttons = {Open(Of wpt.Form1)("Cache2Trash").Button2, Open(Of wpt.Form2)("DiskCheck").Button2,
                           Open(Of wpt.Form3)("Convert to NTFS").Button2, Open(Of wpt.Form6)("Defragment Drives").Button2}
            For Each button In buttons
                button.PerformClick()
                ' The nth button must have produced n recorded lines before the next click, which
                ' keeps the order checked below.
                Dim count = Array.IndexOf(buttons, button) + 1
                Pump(Function() File.Exists(asked) AndAlso File.ReadAllLines(asked).Length = count)
            Next
            Assert.Equal({"C:\ccache.txt", "C:\wpterrlog.txt", "C:\conlog.txt", "C:\defragwptlog2.txt"}, File.ReadAllLines(asked))
            ' Opening the logs must not show any message box.
            Assert.Empty(Boxes)
        Finally
            ' PATH is restored in Finally, so later tests never launch the stub even if an
            ' assertion fails.
            Environment.SetEnvironmentVariable("PATH", searched)
            File.Delete(asked)
        End Try
    End Sub
End Class
