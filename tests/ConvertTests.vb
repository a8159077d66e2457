Imports System.IO
Imports Xunit

Public Class ConvertTests
    Inherits UiTest

    <Fact>
    Public Sub ConvertPartitionReportsOnTheDrive()
        Dim tool = Open(Of wpt.Form3)("Convert to NTFS")
        tool.ComboBox1.Text = "C:"
        RunTool(tool.Button1)
        Dim log = File.ReadAllText("C:\conlog.txt")
        Assert.StartsWith("Windows Powertools 4.0 - Alex Sample ", log)
        Assert.Contains("Space required for conversion:", log)
        Assert.Contains("Conversion complete", log)
        ' The last line of the batch file the tool writes must be exit.
        Assert.Equal("exit", File.ReadAllLines(tool.batchfile).Last())
        Assert.Equal({"Task Completed: Conversion Done!.Check the log for details or any errors that may have occured"}, Boxes)
        Assert.Equal(100, tool.ProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub ConvertPartitionRefusesAnythingButADriveLetter()
        Dim tool = Open(Of wpt.Form3)("Convert to NTFS")
        ' With no item selected and only the prompt text in the box, the click must show the
        ' invalid-drive box and never start the worker.
        tool.ComboBox1.SelectedIndex = -1
        tool.ComboBox1.Text = "Choose a Drive to Convert"
        ' No Pump is needed here. The modal box runs its own message loop, and in that loop
        ' UiTest's timer still ticks, records the box and dismisses it.
        tool.Button1.PerformClick()
        Assert.Equal({"Invalid Drive: Please choose a valid drive"}, Boxes)
        Assert.False(tool.BackgroundWorker1.IsBusy)
    End Sub
End Class
