Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Saves KFI options from the Attache tab, then reads them back through the open dialog.
''' </summary>
Public Class OptionsTests
    Inherits FormTest

    <Fact>
    Public Sub KFIOptions_SaveAndOpenOnYes_OrSayTheyCannotBeSaved()
        ' Each line is an id and a screen name, so choosing index 1 should write Object_ID=#14.
        WriteFile("KFIScreens.csv", "12,Sales Invoice" & vbLf & "14,Purchase Invoice" & vbLf)
        ShowForm()
        ShowAttacheTab()
        Dim OptionsFile As String = IO.Path.Combine(Folder, "people.opt")
        Form.ProcessSpeed.Value = 7
        Form.chkMin.Checked = True
        Form.cboKFIScreen.SelectedIndex = 1
        Form.txtOptionsFilename.Text = OptionsFile
        Form.cmdSaveOpts.PerformClick()
        Assert.Equal("<Speed=7><Minimize><Object_ID=#14>" & vbLf, IO.File.ReadAllText(OptionsFile))

        ' The controls are reset so that the checks after loading can only pass on values that
        ' came back from the file.
        Form.ProcessSpeed.Value = 0
        Form.chkMin.Checked = False
        Form.cboKFIScreen.SelectedIndex = 0
        Using Boxes As New MessageBoxes(DialogResult.Yes)
            ' Answering Yes brings back speed 7 as a Decimal, the Minimize tick, and the screen
            ' shown by its name.
            Accept(Form.OpenFileDialogOptions, OptionsFile)
            Assert.Equal({"Do you want to load the options from this file ? "}, Boxes.Texts)
        End Using
        Assert.Equal(7D, Form.ProcessSpeed.Value)
        Assert.True(Form.chkMin.Checked)
        Assert.Equal("Purchase Invoice", Form.cboKFIScreen.Text)
        Assert.Equal(Folder, Settings.OptionsFolder)

        Using Boxes As New MessageBoxes(DialogResult.OK)
            Form.cmdSaveOpts.PerformClick()
            Form.txtOptionsFilename.Text = IO.Path.Combine(Folder, "missing", "people.opt")
            ' Only the second save, into a folder that doesn't exist, should show a box; Single
            ' fails if the first save showed one too.
            Form.cmdSaveOpts.PerformClick()
            Assert.StartsWith("Unable to create options file " & Form.txtOptionsFilename.Text, Boxes.Texts.Single())
        End Using
    End Sub

End Class
