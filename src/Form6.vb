''' <summary>
''' Runs a drive analysis and then an optional defragmentation, each through a generated batch file
''' executed by a hidden cmd process. A click on Button1 writes and runs the analysis batch
''' synchronously and shows three lines of its report. On confirmation it writes a second batch,
''' keeps its path in defragbatch and starts BackgroundWorker1. That worker polls the log to drive
''' the progress bar until the process exits, and its completion handler restores the buttons.
''' Button3 sets stopmode and kills the process tree on BackgroundWorker2, so the completion handler
''' resets the bar instead of reporting success. The chosen drive index is kept in settings across
''' load and close.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' initlength is the expected final log length and the divisor for progress. Form6_Load
    ''' replaces 15000 with the length of the log left by the previous run, if reading it succeeds.
    ''' </summary>
    Public n As Integer = -1, stopmode As Boolean = False, logfile As String = "C:\defragwptlog2.txt", defragbatch As String, initlength As Integer = 15000

    Public Sub loadstate()
        'Load your data here
        ComboBox1.SelectedIndex = My.Settings.defdrv

    End Sub

    Public Sub savestate()
        'Save your data here

        My.Settings.defdrv = ComboBox1.SelectedIndex

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Keeps only letters, digits, colons and backslashes from the combo box text, so nothing else
    ''' reaches the batch command lines. For example, "D:\ *" becomes "D:\".
    ''' </summary>
    Private Function safedrive() As String
        Dim s As String = ""
        For Each ch As Char In ComboBox1.Text
            If Char.IsLetterOrDigit(ch) OrElse ch = ":"c OrElse ch = "\"c Then s &= ch
        Next
        Return s
    End Function

    Private Sub Form6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pairs with loadstate in Form6_Load, so the drive selection survives between sessions.
        savestate()

    End Sub

    Private Sub Form6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadstate()
        Form.CheckForIllegalCrossThreadCalls = False
        Try
            ' If the old log is missing or unreadable, initlength stays at 15000.
            initlength = Form1.readlength(logfile)
        Catch ex As Exception

        End Try


    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Form.CheckForIllegalCrossThreadCalls = False
        Process2.StartInfo.FileName = "cmd"
        Process2.StartInfo.Arguments = "/c """ & defragbatch & """"
        Process2.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Process2.Start()
        ' Polls without delay until cmd exits, rereading the log length on each pass.
        Do Until Process2.HasExited = True
            Try
                If System.IO.File.Exists(logfile) Then
                    ' With initlength 15000 and a log of 7500, the bar shows 50. A ratio above 100
                    ' makes the assignment throw inside Invoke. The exception comes back through
                    ' Invoke and is ignored here, so the bar keeps its last value.
                    Invoke(Sub() ProgressBar1.Value = Form1.readlength(logfile) * 100 / initlength)
                End If
            Catch ex As Exception

            End Try

        Loop
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Form.CheckForIllegalCrossThreadCalls = False
        ' Spins until BackgroundWorker3 is idle before the controls are restored.
        Do Until BackgroundWorker3.IsBusy = False
        Loop
        Me.UseWaitCursor = False
        Button1.Enabled = True
        Button3.Enabled = False
        Process2.Refresh()
        Button1.Text = "Defragment"
        ' stopmode separates a user stop from a normal finish. It is reset so the next run reports
        ' completion again.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error Occured")
        ElseIf stopmode = False Then
            MsgBox("Defragmentation Done!.Check the log for details or any errors that may have occured", vbOKOnly + MsgBoxStyle.Information, "Task Completed")
            ProgressBar1.Value = 100
        Else
            stopmode = False
            ProgressBar1.Value = 0
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Form.CheckForIllegalCrossThreadCalls = False
        Try
            ' /T ends the defrag that the batch started along with the batch. Id throws when the
            ' process was never started, and the catch ignores that.
            Process.Start("taskkill", "/F /T /PID " & Process2.Id).WaitForExit()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        BackgroundWorker1.CancelAsync()
        BackgroundWorker2.CancelAsync()
        BackgroundWorker3.CancelAsync()
        ProgressBar1.Value = 0
        Form.CheckForIllegalCrossThreadCalls = False

        Dim analysisbatch As String
        analysisbatch = My.Computer.FileSystem.SpecialDirectories.Temp & "\deflogwpt1.bat"

        Try
            ' A failing delete skips the ones after it; on the first click defragbatch is still
            ' Nothing.
            System.IO.File.Delete(analysisbatch)
            System.IO.File.Delete(logfile)
            System.IO.File.Delete(defragbatch)
        Catch ex As Exception

        End Try

        Dim comm As String, comm2 As String, comm3 As String, comm4 As String, comm5 As String

        comm2 = "@echo off"

        comm = "TASKKILL /F /IM DfrgNtfs.exe"
        comm3 = "TASKKILL /F /IM defrag.exe"

        ' The analysis output goes to a fixed file that is read back below. The two TASKKILL lines
        ' before it end any defrag that is already running.
        comm4 = "defrag " & safedrive() & " -a>C:\defragwptlog1.txt"
        comm5 = "exit"

        Dim objWriter As New System.IO.StreamWriter(analysisbatch)

        objWriter.WriteLine(comm2)
        objWriter.WriteLine(comm)
        objWriter.WriteLine(comm3)
        objWriter.WriteLine(comm4)
        objWriter.WriteLine(comm5)
        objWriter.Close()

        Process1.StartInfo.FileName = "cmd"
        Process1.StartInfo.Arguments = "/c """ & analysisbatch & """"
        Process1.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

        Process1.Start()

        Button1.Text = "Analyzing ..."
        Me.UseWaitCursor = True
        Button1.Enabled = False

        ' Blocks the UI thread until the analysis exits, so the report exists before it is read.
        Do Until Process1.HasExited = True
        Loop

        Process1.Refresh()

        Try
            Dim reportlines As String() = System.IO.File.ReadAllLines("C:\defragwptlog1.txt")

            ' Indices 3 to 5 are the fourth to sixth report lines. A shorter report throws
            ' IndexOutOfRangeException, and the catch below shows it and re-enables Button1.
            Dim result As MsgBoxResult = MsgBox(reportlines(3) & reportlines(4) & reportlines(5) & " . Do you want to continue with defragmentation?", MsgBoxStyle.OkCancel)

            If result = MsgBoxResult.Ok Then
                defragbatch = My.Computer.FileSystem.SpecialDirectories.Temp & "\deflogwpt2.bat"

                Dim comm6 As String, comm7 As String, comm8 As String, comm9 As String

                comm6 = "@echo off"
                comm7 = "defrag " & safedrive() & " -f>>" & logfile
                comm9 = "exit"
                ' comm8 is written before comm7. Its single > truncates the log to one header
                ' line, and the defrag output is then appended with >>, so the log grows from near
                ' zero as the progress measure expects.
                comm8 = "echo Windows Powertools 4.0 - Sam Taylor>" & logfile

                Dim objWriter2 As New System.IO.StreamWriter(defragbatch)

                objWriter2.WriteLine(comm6)
                objWriter2.WriteLine(comm8)
                objWriter2.WriteLine(comm7)
                objWriter2.WriteLine(comm9)
                objWriter2.Close()

                Button1.Enabled = False
                Button3.Enabled = True
                Button1.Text = "Defragmenting"

                ' Button1 stays disabled until the completion handler enables it again.
                BackgroundWorker1.RunWorkerAsync()

            Else
                Me.UseWaitCursor = False
                Button1.Enabled = True
                Process2.Refresh()
                Process1.Refresh()
                Button1.Text = "Defragment"
                Button3.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Occured")
            Me.UseWaitCursor = False
            Button1.Enabled = True
            Button1.Text = "Defragment"
        End Try

        Process1.Refresh()


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form.CheckForIllegalCrossThreadCalls = False
        Try
            ' The quotes keep a log path that contains spaces as a single argument.
            Process.Start("notepad", """" & logfile & """")
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "Error Occured")
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form.CheckForIllegalCrossThreadCalls = False
        ' Set before the kill starts, so the completion handler, raised once cmd exits, sees the
        ' stop.
        stopmode = True
        Button3.Enabled = False
        BackgroundWorker2.RunWorkerAsync()
    End Sub
End Class
