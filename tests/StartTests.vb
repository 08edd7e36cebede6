Imports Xunit

''' <summary>
''' Covers what the form shows at start, with and without actions.txt.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub Start_FillsActionsAndRemovesKFIOptionsTab()
        Dim Boxes As MessageBoxes = ShowForm("Upper,Lower" & vbLf & "Total")
        Assert.Empty(Boxes.Texts)
        ' The commas and line breaks of actions.txt both separate actions, which follow <SKIP
        ' FIELD>.
        Assert.Equal({"<SKIP FIELD>", "Upper", "Lower", "Total"}, Items(Form.cboActions))
        ' Without /Attache, the KFI Options tab is expected to be gone, leaving two tabs.
        Assert.Equal({"Mapping", "Settings"}, Form.TabControl1.TabPages.Cast(Of Windows.Forms.TabPage).Select(Function(Page) Page.Text))
    End Sub

    <Fact>
    Public Sub Start_WithoutActionsFile_ShowsItsMessageAndOpens()
        Dim Boxes As MessageBoxes = ShowForm(Nothing)
        Assert.Equal({"The actions.txt file does not exist or cannot be accessed"}, Boxes.Texts)
        ' A missing actions file gives its message, but the form still opens with only <SKIP
        ' FIELD>.
        Assert.True(Form.Visible)
        Assert.Equal({"<SKIP FIELD>"}, Items(Form.cboActions))
    End Sub

End Class
