' Builds a batch file that runs chkdsk on the path in the text box, runs it hidden through cmd on
' a background worker, and shows progress from the growing log file. Button1 checks the path,
' picks the chkdsk switches from the combo box, writes the batch and starts BackgroundWorker1.
' Button3 sets stopmode and has BackgroundWorker2 kill the cmd process tree. The completion
' handler reads stopmode to tell a finished check from a stopped one. The combo selection, the
' path and the folder dialog state are kept in My.Settings between Load and FormClosing.
Imports System.IO

Public Class Form2
    Public mode As Integer = 0
    Public switches As String
    ''' <summary>
    ''' Set by Button3 and cleared by Button1; the completion handler uses it to choose between the
    ''' finished and the stopped outcome.
    ''' </summary>
    Public stopmode As Boolean = False

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Control.CheckForIllegalCrossThreadCalls = False
        stopmode = True
        Button3.Enabled = False
        BackgroundWorker2.RunWorkerAsync()

    End Sub


    ''' <summary>
    ''' Restores the values that savestate wrote; the dialog fields are only assigned when a setting
    ''' is present.
    ''' </summary>
    Sub loadstate()
        ComboBox1.SelectedIndex = My.Settings.ErrMode
        TextBox1.Text = My.Settings.ErrPath
        If My.Settings.FB1RP <> Nothing Then
            FolderBrowserDialog1.RootFolder = My.Settings.FB1RP
        End If
        If My.Settings.FB1SP <> Nothing Then
            FolderBrowserDialog1.SelectedPath = My.Settings.FB1SP
        End If
    End Sub

    ''' <summary>
    ''' Called from FormClosing, so the chosen mode, the path and the last browsed folder carry over
    ''' to the next Load.
    ''' </summary>
    Sub savestate()
        My.Settings.ErrMode = ComboBox1.SelectedIndex
        My.Settings.ErrPath = TextBox1.Text



        My.Settings.FB1RP = FolderBrowserDialog1.RootFolder
        My.Settings.FB1SP = FolderBrowserDialog1.SelectedPath


        My.Settings.Save()

    End Sub

    Public logfile As String = "C:\wpterrlog.txt"
    ''' <summary>
    ''' Rewritten on every check; the cmd process in BackgroundWorker1 runs this file.
    ''' </summary>
    Public batchfile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "err.bat"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Control.CheckForIllegalCrossThreadCalls = False

        ' The path goes into the batch line in quotes; a quote, and characters that cmd treats
        ' specially, are refused.
        If TextBox1.Text.IndexOfAny("&|<>^%""".ToCharArray()) >= 0 Then
            MsgBox("The path contains characters that are not allowed.", MsgBoxStyle.Critical, "Error Occured")
            Exit Sub
        End If

        'FOr safety(since they are in the c drive just to be safe
        Try
            ' Failures, such as a missing file, are swallowed; the StreamWriter below overwrites
            ' the batch anyway.
            System.IO.File.Delete(batchfile)
            System.IO.File.Delete(logfile)
        Catch ex As Exception
        End Try

        BackgroundWorker3.RunWorkerAsync()

        ProgressBar1.Value = 0
        If stopmode = True Then
            stopmode = False
        End If

        mode = ComboBox1.SelectedIndex

        Dim fast As String = "/F /I /C"
        Dim def As String = "/F "
        Dim fullcheck As String = "/F /R"
        ' Index -1, when nothing is chosen, falls to Case Else and gets "/F".
        Select Case mode
            Case 0
                switches = def
            Case 1
                switches = fast
            Case 2, 3
                switches = fullcheck
            Case Else
                switches = "/F"

        End Select


        Dim killtask As String = "TASKKILL /F /IM chkdsk.exe"

        Dim echooff As String = "@echo off"
        ' /X is added in every mode; the output is appended to the log with >> after the header
        ' line.
        Dim run As String = "chkdsk """ & TextBox1.Text & """ " & switches & " /X>>" & logfile
        Dim echo As String = ""
        Dim ext As String = "exit"
        Dim w As New StreamWriter(batchfile, False)
        ' Ends any chkdsk already running before this batch starts its own.
        w.WriteLine(killtask)
        w.WriteLine(echooff)
        ' The single > truncates the log to this header line, so each check starts a fresh log
        ' before chkdsk appends to it.
        Dim datestr = "echo Windows Powertools 4.0 by John Sample" & " - " & "(" & My.Computer.Clock.LocalTime.Date.ToString & ")>" & logfile
        w.WriteLine(datestr)
        w.WriteLine(echo)
        w.WriteLine(run)
        w.WriteLine(ext)
        w.Close()

        Button1.Text = "Checking ..."
        Button1.Enabled = False
        Button3.Enabled = True

        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Control.CheckForIllegalCrossThreadCalls = False
        Try
            ' The log path is quoted so notepad receives it as a single argument.
            System.Diagnostics.Process.Start("notepad", """" & logfile & """")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error Occured")
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Control.CheckForIllegalCrossThreadCalls = False

        Process1.StartInfo.FileName = "cmd"
        Process1.StartInfo.Arguments = "/c """ & batchfile & """"
        Process1.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        ' Process1 is shared with BackgroundWorker2, which kills it by its Id.
        Process1.Start()
        Dim info As New IO.FileInfo(logfile)

        ' Busy-polls until cmd exits, whether the batch runs to its end or Button3 kills it.
        Do While Process1.HasExited = False
            Try
                If System.IO.File.Exists(logfile) = True Then
                    info.Refresh()
                    ' Length is scaled against 12296 bytes, so a log of 6148 bytes gives 50. An
                    ' exception from this set is caught below, so polling keeps going.
                    Invoke(Sub() ProgressBar1.Value = info.Length * 100 / 12296)
                End If
            Catch ex As Exception

            End Try
        Loop
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Control.CheckForIllegalCrossThreadCalls = False

        ' /T ends the chkdsk that the batch started along with the batch.
        System.Diagnostics.Process.Start("taskkill", "/F /T /PID " & Process1.Id).WaitForExit()

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Control.CheckForIllegalCrossThreadCalls = False

        Button1.Text = "Check Disk for Errors"
        Button1.Enabled = True
        Button3.Enabled = False

        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error Occured")
        ElseIf stopmode = False Then
            MsgBox("Errors Checked.Check log for more info", MsgBoxStyle.Information, "Task Completed")
            ProgressBar1.Value = 100
        Else
            ProgressBar1.Value = 0
            stopmode = True
        End If

        Button3.Enabled = False
    End Sub

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        savestate()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        loadstate()
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Select Case FolderBrowserDialog1.ShowDialog

            ' Cancel leaves the text box unchanged.
            Case Windows.Forms.DialogResult.Cancel

            Case Windows.Forms.DialogResult.OK

                TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End Select
    End Sub

End Class
