Imports System.IO
Imports Xunit

Public Class DefragTests
    Inherits UiTest

    <Fact>
    Public Sub DefragmentShowsTheAnalysisThenDefragmentsOnOk()
        Dim tool = Open(Of wpt.Form6)("Defragment Drives")
        tool.ComboBox1.Text = "C:"
        ' This is a plain click rather than RunTool, so the pump below can also watch progress
        ' while the confirmation box is the only one recorded.
        tool.Button1.PerformClick()
        Dim moved = False
        Pump(Function()
                 ' Set once the bar moved after the confirmation was answered but before the
                 ' completion box appeared. This shows that progress was reported during
                 ' defragmentation.
                 moved = moved OrElse (Boxes.Count = 1 AndAlso tool.ProgressBar1.Value > 0)
                 Return tool.Button1.Enabled
             End Function)
        Dim report = File.ReadAllLines("C:\defragwptlog1.txt")
        Assert.Contains("Volume size", report(3))
        ' The question is built from report lines at indices 3 to 5, joined with no separators.
        ' EndsWith skips the box title and any text before them.
        Assert.EndsWith(report(3) & report(4) & report(5) & " . Do you want to continue with defragmentation?", Boxes(0))
        Dim log = File.ReadAllText("C:\defragwptlog2.txt")
        Assert.StartsWith("Windows Powertools 4.0 - Sam Taylor", log)
        Assert.Contains("Pass 5: 100% complete", log)
        Assert.True(moved)
        Assert.Equal("Task Completed: Defragmentation Done!.Check the log for details or any errors that may have occured", Boxes(1))
        Assert.Equal(100, tool.ProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub DefragmentCancelLeavesTheWindowIdle()
        ' Answering Cancel to the confirmation must produce only that one box and return the
        ' window to idle, with Stop (Button3) disabled.
        Answer = "Cancel"
        Dim tool = Open(Of wpt.Form6)("Defragment Drives")
        tool.ComboBox1.Text = "C:"
        RunTool(tool.Button1)
        Assert.Single(Boxes)
        Assert.Equal("Defragment", tool.Button1.Text)
        Assert.False(tool.Button3.Enabled)
        Assert.False(tool.BackgroundWorker1.IsBusy)
    End Sub

    <Fact>
    Public Sub DefragmentShowsAFailedAnalysisAndLeavesTheWindowIdle()
        Dim tool = Open(Of wpt.Form6)("Defragment Drives")
        ' Without the colon the analysis fails. Its log then holds a single line, and an error box
        ' is expected.
        tool.ComboBox1.Text = "C"
        tool.Button1.PerformClick()
        Assert.Equal(1, File.ReadAllLines("C:\defragwptlog1.txt").Length)
        File.Delete("C:\defragwptlog1.txt")
        ' A directory with the analysis log's name makes writing that log fail, forcing the second
        ' error box. Finally removes the directory even if the click throws.
        Directory.CreateDirectory("C:\defragwptlog1.txt")
        Try
            tool.ComboBox1.Text = "C:"
            tool.Button1.PerformClick()
        Finally
            Directory.Delete("C:\defragwptlog1.txt")
        End Try
        Assert.Equal(2, Boxes.Count)
        Assert.All(Boxes, Sub(b) Assert.StartsWith("Error Occured: ", b))
        Assert.Equal("Defragment", tool.Button1.Text)
        Assert.True(tool.Button1.Enabled)
        Assert.False(tool.UseWaitCursor)
    End Sub
End Class
