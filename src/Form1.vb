' Clears the user's temp folder by writing a batch script that changes into the temp directory and
' force-deletes its files recursively, then running it through a hidden cmd process on a
' background worker. The script redirects its output into the log file, and progress is estimated
' by comparing the log's growing size with the size it had at form load. A second worker kills the
' process on stop, and stopmode tells the completion handler whether to report success or reset
' the bar.
Imports System
Imports System.IO
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Byte count treated as 100 percent; it stays 15000 when the log cannot be read at load.
    ''' </summary>
    Public initlength As Double = 15000
    Public logfile As String = "C:\ccache.txt"
    Public stopmode As Boolean = False
    Public batchfile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\bat.bat"

    Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Try
            ' FileInfo.Length throws when the log does not exist yet, so the catch keeps the
            ' default.
            initlength = readlength(logfile)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the file size in bytes, and throws if the file is absent.
    ''' </summary>
    Function readlength(ByRef path As String)
        Dim file As New System.IO.FileInfo(path)
        Return file.Length
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Process1.Refresh()
        ProgressBar1.Value = 0
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        If stopmode = True Then
            stopmode = False
        End If
        'Creating a batch file in %temp%
        Try
            File.Delete(batchfile)
        Catch ex As Exception

        End Try

        ' A single > truncates the log, while the later >> lines append to it.
        Dim first As String = "@echo off>" & logfile
        Dim second As String
        Dim third As String = "%HOMEDRIVE%>>" & logfile
        Dim fourth As String = "CD %HOMEDRIVE%\>>" & logfile
        Dim fifth As String = "cd /d """ & My.Computer.FileSystem.SpecialDirectories.Temp & """>>" & logfile
        Dim sixth As String = "del *.* /Q /F /S>>" & logfile
        Dim seven As String = "exit>>" & logfile
        Dim writer As New StreamWriter(batchfile)
        writer.WriteLine(first)
        second = "echo Windows Powertools 4.0 by Jane Doe - (" & My.Computer.Clock.LocalTime.Date.ToString & ")>" & logfile
        writer.WriteLine(second)
        writer.WriteLine(third)
        writer.WriteLine(fourth)
        writer.WriteLine(fifth)
        writer.WriteLine(sixth)
        writer.WriteLine(seven)
        writer.Close()
        Button3.Enabled = True
        Button1.Enabled = False
        ' Buttons are toggled before starting, so a second click cannot reach RunWorkerAsync while
        ' the worker is busy.
        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Process1.StartInfo.FileName = "cmd"
        Process1.StartInfo.Arguments = "/c """ & batchfile & """"
        Process1.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Process1.Start()
        Invoke(Sub() Button1.Text = "Please Wait ...")
        Invoke(Sub() Button1.Enabled = False)
        Invoke(Sub() Button3.Enabled = True)
        ' Polls until cmd exits; a read that fails while the script is writing the log is ignored.
        While Process1.HasExited = False

            Try
                If File.Exists(logfile) Then
                    ' For example, 3000 bytes against 15000 gives 20; a ratio above 100 makes the
                    ' assignment throw, and the catch swallows it.
                    Invoke(Sub() ProgressBar1.Value = Int(readlength(logfile) / initlength * 100))
                End If
            Catch ex As Exception

            End Try


        End While
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Button1.Text = "Clear Cache"
        Button1.Enabled = True
        ' Error is set only when DoWork throws outside its inner Try.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error Occured")
        ElseIf stopmode = False Then
            MsgBox("Success!Cleared Cache.", MsgBoxStyle.Information, "Task Completed")
            ProgressBar1.Value = 100
        Else
            ProgressBar1.Value = 0
            stopmode = False
        End If

        Process1.Refresh()

        Button3.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Set before the kill, so the completion handler resets the bar instead of reporting
        ' success.
        stopmode = True
        Button3.Enabled = False
        BackgroundWorker2.RunWorkerAsync()
    End Sub



    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        Try
            System.Diagnostics.Process.Start("notepad", """" & logfile & """")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Occured")
        End Try
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' Ending cmd makes HasExited true, which ends the first worker's loop.
        Process1.Kill()
    End Sub


End Class
