Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: the main window opens a tool window, the message loop is
''' pumped, and each message box or dialog is read into Boxes and answered with Answer.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected Boxes As New List(Of String)
    Protected Answer As String = "OK"
    Private WithEvents BoxTimer As New System.Windows.Forms.Timer With {.Interval = 100}

    ''' <summary>Opens the main window and clicks the button that a tool window's title names.</summary>
    Protected Function Open(Of T As Form)(ByVal title As String) As T
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        BoxTimer.Start()
        Dim main = Application.OpenForms.OfType(Of wpt.Form4)().FirstOrDefault()
        If main Is Nothing Then main = New wpt.Form4 : main.Show()
        main.Controls.OfType(Of Button)().Single(Function(b) b.Text = title).PerformClick()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ''' <summary>Pumps the message loop until done() holds; fails after the given seconds.</summary>
    Protected Sub Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until done()
            Assert.True(DateTime.Now < limit, "timed out")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Clicks a tool window's start button and pumps until the run ends and it is enabled again.</summary>
    Protected Sub RunTool(ByVal start As Button)
        start.PerformClick()
        Pump(Function() start.Enabled)
    End Sub

    Private Sub BoxTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles BoxTimer.Tick
        For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Boxes.Add(box.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(box))))
            box.Controls.OfType(Of Button)().First(Function(b) b.Text = Answer).PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        BoxTimer.Stop()
        For Each f In Application.OpenForms.OfType(Of Form)().ToList()
            f.Close()
        Next
    End Sub
End Class
