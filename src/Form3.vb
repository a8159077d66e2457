''' <summary>
''' Converts the chosen drive to NTFS by writing a batch file that runs the CONVERT utility and
''' sends its output to a log file. The convert button writes the batch, then BackgroundWorker1 runs
''' it through cmd and sets the progress bar from the log's length while it runs. The stop button
''' sets stopmode and uses BackgroundWorker2 to end the process tree, so the completion handler can
''' tell a stopped run from a finished one. The chosen drive index is saved on close and restored on
''' load.
''' </summary>
Public Class Form3
    Public batchfile As String
    Public stopmode As Boolean = False
    Public logfile As String = "C:\conlog.txt"
    ''' <summary>
    ''' Log length that counts as 100 percent on the progress bar; on load it is replaced with the
    ''' previous log's length, if that can be read.
    ''' </summary>
    Public initlength As Integer = 15000

    Sub loadset()
        Try
            ' A saved index outside the list's range throws, and the catch leaves the selection
            ' unchanged.
            ComboBox1.SelectedIndex = My.Settings.condrv
        Catch ex As Exception
        End Try
    End Sub

    Sub saveset()
        My.Settings.condrv = ComboBox1.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cmd1, cmd2, cmd3, cmd4, cmd5 As String
        'Only a plain drive letter may be written into the batch file
        If Not System.Text.RegularExpressions.Regex.IsMatch(ComboBox1.Text, "^[A-Za-z]:\\?$") Then
            MsgBox("Please choose a valid drive", MsgBoxStyle.Exclamation, "Invalid Drive")
            Exit Sub
        End If
        ProgressBar1.Value = 0
        Control.CheckForIllegalCrossThreadCalls = False
        batchfile = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "conntfs.bat"
        Try
            ' Removing the old log lets the progress start from zero; File.Delete does not fail
            ' when the file is absent.
            System.IO.File.Delete(batchfile)
            System.IO.File.Delete(logfile)
        Catch ex As Exception
        End Try
        'Converts to NTFS using CONVERT utility and appends result to a log file
        cmd1 = "TASKKILL /F /IM convert.exe"
        cmd2 = "@echo off"
        ' ">>" appends to the log that cmd3's ">" has just created with its header line; /X forces
        ' the volume to dismount first.
        cmd4 = "convert " & ComboBox1.Text & " /FS:NTFS /X>>" & logfile
        cmd3 = "echo Windows Powertools 4.0 - Alex Sample " & My.Computer.Clock.LocalTime.ToLongDateString & ">" & logfile
        cmd5 = "exit"
        Dim writer As New System.IO.StreamWriter(batchfile)
        writer.WriteLine(cmd1)
        writer.WriteLine(cmd2)
        writer.WriteLine(cmd3)
        writer.WriteLine(cmd4)
        writer.WriteLine(cmd5)
        writer.Close()
        'Change the busy status and prevent duplicate processes
        Button1.Text = "Converting ..."
        Me.UseWaitCursor = True
        Button1.Enabled = False
        Button3.Enabled = True
        'Start the Process with an asynchronous worker which will also update the progress bar
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    'Opens up the conversion log
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Control.CheckForIllegalCrossThreadCalls = False
        Try
            Process.Start("notepad", """" & logfile & """")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Occured")
        End Try
    End Sub

    'Runs the batch file with the help of a process and BackgroundWorker.
    'Continuously update the progress bar based on the length of report
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        Process1.StartInfo.FileName = "cmd"
        ' The quotes keep a temp path with spaces as one argument.
        Process1.StartInfo.Arguments = "/c """ & batchfile & """"
        Process1.Start()
        Do Until Process1.HasExited
            Try
                If System.IO.File.Exists(logfile) Then
                    ' With initlength 15000, a log length of 7500 gives 7500*100/15000 = 50; a
                    ' value over 100 makes the bar throw, and the catch skips that update.
                    Invoke(Sub() ProgressBar1.Value = Int(Form1.readlength(logfile) * 100 / initlength))
                End If
            Catch ex As Exception
            End Try
        Loop
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Control.CheckForIllegalCrossThreadCalls = False
        stopmode = True
        Button3.Enabled = False
        ' Killing the process ends the polling loop in BackgroundWorker1, whose completion handler
        ' then sees stopmode.
        BackgroundWorker2.RunWorkerAsync()

    End Sub

    'Once done, revert back to default settings
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Control.CheckForIllegalCrossThreadCalls = False
        Button1.Text = "Convert"
        Me.UseWaitCursor = False
        Button1.Enabled = True
        ' Drops the cached process information from the run that just ended.
        Process1.Refresh()
        Button3.Enabled = False
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error Occured")
        ElseIf Not stopmode Then
            MsgBox("Conversion Done!.Check the log for details or any errors that may have occured", MsgBoxStyle.Information, "Task Completed")
            ProgressBar1.Value = 100
        Else
            ' Clears the flag so the next run reports its completion normally.
            stopmode = False
            ProgressBar1.Value = 0
        End If
    End Sub

    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        saveset()
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadset()
        Control.CheckForIllegalCrossThreadCalls = False
        Try
            initlength = Form1.readlength(logfile)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Control.CheckForIllegalCrossThreadCalls = False
        ' /T ends the convert that the batch started along with the batch.
        Process.Start("taskkill", "/F /T /PID " & Process1.Id).WaitForExit()
    End Sub
End Class
