Imports System.IO
Imports Xunit

Public Class DiskCheckTests
    Inherits UiTest

    <Fact>
    Public Sub CheckForErrorsReportsOnAFolder()
        Dim folder = Path.Combine(Path.GetTempPath(), "checked")
        ' Two files and one subfolder give the exact counts the chkdsk summary must report below.
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "a.txt"), "a")
        File.WriteAllText(Path.Combine(folder, "sub", "b.txt"), "b")
        Dim tool = Open(Of wpt.Form2)("DiskCheck")
        tool.TextBox1.Text = folder
        RunTool(tool.Button1)
        Dim log = File.ReadAllText("C:\wpterrlog.txt")
        Assert.StartsWith("Windows Powertools 4.0 by John Sample - (", log)
        Assert.Contains("Checking " & folder, log)
        Assert.Contains("KB in 2 files.", log)
        Assert.Contains("  1 folders.", log)
        Assert.Equal({"Task Completed: Errors Checked.Check log for more info"}, Boxes)
        Assert.Equal(100, tool.ProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub CheckForErrorsPassesEachModesOptionsToChkdsk()
        Dim tool = Open(Of wpt.Form2)("DiskCheck")
        tool.TextBox1.Text = "C:"
        ' Expected options for ComboBox1 indices 0 to 3. Indices 2 and 3 both map to /F /R, and
        ' the trailing space after index 0's /F is kept.
        Dim options = {"/F ", "/F /I /C", "/F /R", "/F /R"}
        For mode = 0 To 3
            tool.ComboBox1.SelectedIndex = mode
            RunTool(tool.Button1)
            ' For mode 0 the expected batch line is chkdsk "C:" /F  /X>>C:\wpterrlog.txt, with two
            ' spaces before /X because of that trailing space.
            Assert.Contains("chkdsk ""C:"" " & options(mode) & " /X>>C:\wpterrlog.txt", File.ReadAllLines(tool.batchfile))
        Next
    End Sub

    <Fact>
    Public Sub BrowsePutsTheChosenFolderInThePathBoxOnlyOnOK()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "browsed")).FullName
        Dim tool = Open(Of wpt.Form2)("DiskCheck")
        tool.TextBox1.Text = "C:"
        ' The dialog's root and selection are preset, so Browse only needs an answer. Cancel must
        ' leave TextBox1 as it was, while OK must copy SelectedPath into it.
        tool.FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        tool.FolderBrowserDialog1.SelectedPath = folder
        Answer = "Cancel"
        tool.Button4.PerformClick()
        Assert.Equal("C:", tool.TextBox1.Text)
        Answer = "OK"
        tool.Button4.PerformClick()
        Assert.Equal(folder, tool.TextBox1.Text)
        ' The dialog has no message text field, so UiTest records each one by its title alone.
        Assert.Equal({"Browse For Folder", "Browse For Folder"}, Boxes)
    End Sub

    <Fact>
    Public Sub CheckForErrorsRefusesAPathWithAShellCharacter()
        Dim tool = Open(Of wpt.Form2)("DiskCheck")
        ' Deleting the batch file first lets the test prove that the refused path is never written
        ' into one.
        File.Delete(tool.batchfile)
        ' The ampersand would chain a second command onto the batch line, so this path must be
        ' rejected before anything is written or run.
        tool.TextBox1.Text = "C: & del *.*"
        tool.Button1.PerformClick()
        Assert.Equal({"Error Occured: The path contains characters that are not allowed."}, Boxes)
        Assert.False(File.Exists(tool.batchfile))
    End Sub
End Class
