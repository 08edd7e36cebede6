Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test gets a fresh form, and covers the menu items or the destination dialog.
''' </summary>
Public Class MenuTests
    Inherits FormTest

    <Fact>
    Public Sub SaveMenu_WritesMapFileAsMakeDoes()
        ShowForm()
        Dim MapFile As String = ArrangeMap()
        Using Boxes As New MessageBoxes(DialogResult.OK)
            ' The Save menu item is expected to give the same message and the same map lines as
            ' cmdMake.
            Form.SaveThisCSVMapFileToolStripMenuItem.PerformClick()
            Assert.Equal({"Map file created"}, Boxes.Texts)
        End Using
        Assert.Equal({"sourcecol,destcol,action,wrap", "1,1,0,False", "2,2,0,True", "0,3,Upper,False"}, IO.File.ReadAllLines(MapFile))
    End Sub

    <Fact>
    Public Sub ExitMenu_ClosesForm()
        ShowForm()
        Form.ExitToolStripMenuItem.PerformClick()
        ' Exit must dispose the form, not merely hide it.
        Assert.True(Form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DestinationDialog_SetsNameAndFolder()
        ShowForm()
        Dim Destination As String = IO.Path.Combine(Folder, "out.csv")
        ' Accepting a destination should put the full path in the box and its folder in
        ' DestFolder.
        Accept(Form.SaveFileDialogDest, Destination)
        Assert.Equal(Destination, Form.txtDestFilename.Text)
        Assert.Equal(Folder, Settings.DestFolder)
    End Sub

End Class
