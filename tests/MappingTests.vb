Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test gets a fresh form over its own temporary folder, and covers loading a source,
''' arranging destination entries, or writing and reloading map files.
''' </summary>
Public Class MappingTests
    Inherits FormTest

    ''' <summary>
    ''' Gives the indices of the ticked destination entries in list order, so a test can check that
    ''' a tick moves with its entry.
    ''' </summary>
    Private Function Ticked() As Integer()
        Return Form.lstDestOrder.CheckedIndices.Cast(Of Integer).ToArray()
    End Function

    <Fact>
    Public Sub SourceDialog_FillsSourceColumnsAndFolder()
        ShowForm()
        Accept(Form.OpenFileDialogSource, WriteFile("people.csv", "Name,Amount,Code" & vbLf & "Ann,10,A1" & vbLf))
        ' Source columns are listed with their 1-based position, so the third header field, Code,
        ' shows as "3 Code".
        Assert.Equal({"1 Name", "2 Amount", "3 Code"}, Items(Form.lstSourceNames))
        Assert.Equal(Folder, Settings.SourceFolder)
    End Sub

    <Fact>
    Public Sub Arranging_AddsRemovesAndMovesEntriesWithTheirTicks()
        ShowForm()
        Accept(Form.OpenFileDialogSource, WriteFile("people.csv", "Name,Amount,Code" & vbLf))
        Form.lstSourceNames.SelectedIndex = 0
        Form.cmdAdd.PerformClick()
        Form.lstSourceNames.SelectedIndex = 2
        ' Double-clicking a source name is expected to add it as the Add button does, so Code
        ' follows Name without Amount between them.
        Invoke(Form.lstSourceNames, "OnDoubleClick", EventArgs.Empty)
        ' Index 3 is Total, since actions.txt gives Upper, Lower and Total after <SKIP FIELD> at
        ' index 0.
        Form.cboActions.SelectedIndex = 3
        Form.cmdAddAction.PerformClick()
        Assert.Equal({"1 Name", "3 Code", "Action Total"}, Items(Form.lstDestOrder))

        Form.lstDestOrder.SetItemChecked(2, True)
        Form.lstDestOrder.SelectedIndex = 2
        ' Moving the ticked Total up from index 2 to 1 must carry its tick along, so Ticked gives
        ' {1}, not {2}.
        Form.cmdMoveUp.PerformClick()
        Assert.Equal({"1 Name", "Action Total", "3 Code"}, Items(Form.lstDestOrder))
        Assert.Equal({1}, Ticked())
        Form.lstDestOrder.SelectedIndex = 0
        ' Moving Name down from index 0 swaps it with Total, whose tick then sits at index 0.
        Form.cmdMoveDown.PerformClick()
        Assert.Equal({"Action Total", "1 Name", "3 Code"}, Items(Form.lstDestOrder))
        Assert.Equal({0}, Ticked())

        Form.lstDestOrder.SelectedIndex = 1
        ' Removing index 1 (Name) leaves Total and Code, and double-clicking Total at index 0
        ' removes it too, leaving only Code.
        Form.cmdRemove.PerformClick()
        Form.lstDestOrder.SelectedIndex = 0
        Invoke(Form.lstDestOrder, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal({"3 Code"}, Items(Form.lstDestOrder))
    End Sub

    <Fact>
    Public Sub Make_WritesMapFile_OrSaysItCannot()
        ShowForm()
        Dim MapFile As String = ArrangeMap()
        Dim Missing As String = IO.Path.Combine(Folder, "missing")
        Using Boxes As New MessageBoxes(DialogResult.OK)
            ' The first Make writes people.map, and the second aims at a folder that doesn't
            ' exist, which should be reported without the folder being made.
            Form.cmdMake.PerformClick()
            Form.txtMapFileName.Text = IO.Path.Combine(Missing, "people.map")
            Form.cmdMake.PerformClick()
            Assert.Equal("Map file created", Boxes.Texts(0))
            Assert.StartsWith("Unable to create map file " & Form.txtMapFileName.Text, Boxes.Texts(1))
        End Using
        ' Each line is sourcecol,destcol,action,wrap: the source column is 1-based with 0 for an
        ' action, destcol is the 1-based list position, and wrap is the tick.
        Assert.Equal("sourcecol,destcol,action,wrap" & vbLf & "1,1,0,False" & vbLf & "2,2,0,True" & vbLf & "0,3,Upper,False" & vbLf, IO.File.ReadAllText(MapFile))
        Assert.False(IO.Directory.Exists(Missing))
    End Sub

    <Fact>
    Public Sub MapDialog_LoadsAnExistingMapOnYes_AndLeavesANewName()
        ShowForm()
        Dim MapFile As String = ArrangeMap()
        Using New MessageBoxes(DialogResult.OK)
            Form.cmdMake.PerformClick()
        End Using
        ' Clearing the list and the name means the checks below can only pass on what is loaded
        ' from the file.
        Form.lstDestOrder.Items.Clear()
        Form.txtMapFileName.Text = ""
        Using Boxes As New MessageBoxes(DialogResult.Yes)
            ' Choosing an existing map asks whether to load it, and Yes restores the entries, the
            ' tick and the file name.
            Accept(Form.SaveFileDialogMap, MapFile)
            Assert.Equal({"Do you want to load the mapping from this file ? "}, Boxes.Texts)
        End Using
        Assert.Equal(MapFile, Form.txtMapFileName.Text)
        Assert.Equal({"1 Name", "2 Amount", "Action Upper"}, Items(Form.lstDestOrder))
        Assert.Equal({1}, Ticked())
        Assert.Equal(Folder, Settings.MapFolder)
        Using Boxes As New MessageBoxes(DialogResult.OK)
            Form.cmdMake.PerformClick()
            Assert.Equal({"Map file created"}, Boxes.Texts)
        End Using

        Using Boxes As New MessageBoxes(DialogResult.Yes)
            ' Choosing a name that doesn't exist yet asks nothing, and the name, the list and the
            ' entries stay as they were.
            Accept(Form.SaveFileDialogMap, IO.Path.Combine(Folder, "new.map"))
            Assert.Empty(Boxes.Texts)
        End Using
        Assert.Equal(MapFile, Form.txtMapFileName.Text)
        Assert.Equal({"1 Name", "2 Amount", "Action Upper"}, Items(Form.lstDestOrder))
    End Sub

End Class
