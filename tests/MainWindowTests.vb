Imports System.Windows.Forms
Imports Xunit

Public Class MainWindowTests
    Inherits UiTest

    <Fact>
    Public Sub EachButtonOpensItsToolWindowWithPictureAndDescription()
        ' Open reuses the main window once it is shown, which the Single check at the end
        ' confirms.
        Dim tools As Form() = {Open(Of wpt.Form1)("Cache2Trash"), Open(Of wpt.Form2)("DiskCheck"),
                               Open(Of wpt.Form3)("Convert to NTFS"), Open(Of wpt.Form6)("Defragment Drives")}
        For Each tool In tools
            Assert.True(tool.Visible)
            Assert.All(tool.Controls.OfType(Of PictureBox)(), Sub(p) Assert.NotNull(p.Image))
            ' Each tool must have exactly one read-only text box, its description, and that box
            ' must not be empty.
            Assert.NotEmpty(tool.Controls.OfType(Of TextBox)().Single(Function(t) t.ReadOnly).Text)
        Next
        Assert.Single(Application.OpenForms.OfType(Of wpt.Form4)())
    End Sub
End Class
