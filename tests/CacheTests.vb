Imports System.IO
Imports Xunit

Public Class CacheTests
    Inherits UiTest

    <Fact>
    Public Sub ClearCacheDeletesEveryTempFileAndLogsEach()
        Dim temp = Path.GetTempPath()
        ' One file sits in the temp root and one in a subfolder, so the assertions show that
        ' clearing reaches nested folders too.
        Dim seeded = {Path.Combine(temp, "seed.tmp"), Path.Combine(temp, "sub", "seed.dat")}
        Directory.CreateDirectory(Path.Combine(temp, "sub"))
        For Each f In seeded
            File.WriteAllText(f, "x")
        Next
        Dim tool = Open(Of wpt.Form1)("Cache2Trash")
        RunTool(tool.Button1)
        Dim log = File.ReadAllText("C:\ccache.txt")
        For Each f In seeded
            Assert.False(File.Exists(f))
            Assert.Contains("Deleted file - " & f, log)
        Next
        ' Only the success box may appear. UiTest records it as the box title, a colon, then the
        ' message.
        Assert.Equal({"Task Completed: Success!Cleared Cache."}, Boxes)
        Assert.Equal(100, tool.ProgressBar1.Value)
    End Sub
End Class
