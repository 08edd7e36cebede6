Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Covers the Transform button, the KFI screens list and the source delimiter setting.
''' </summary>
Public Class TransformTests
    Inherits FormTest

    <Fact>
    Public Sub Transform_RunsCSVMakerOnMapAndSource()
        ShowForm()
        ArrangeMap()
        Using New MessageBoxes(DialogResult.OK)
            Form.cmdMake.PerformClick()
        End Using
        ' The space in the name checks that the path reaches the converter as one value.
        Dim Destination As String = IO.Path.Combine(Folder, "out file.csv")
        Accept(Form.SaveFileDialogDest, Destination)
        Form.cmdTransform.PerformClick()
        ' The converter runs beside the test, so the test polls for the output for up to 30
        ' seconds (300 waits of 100 ms), then waits another 500 ms so that the file is complete.
        For Wait As Integer = 1 To 300
            If IO.File.Exists(Destination) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Threading.Thread.Sleep(500)
        ' From the map 1,2 ticked,Upper: Name as it is, Amount in double quotes, then the action's
        ' text, with no line for the source header.
        Assert.Equal("Ann,""10"",Upper" & vbLf & "Bob,""20"",Upper" & vbLf, IO.File.ReadAllText(Destination))
    End Sub

    <Fact>
    Public Sub Transform_WithoutCSVMaker_WritesFailureToLog()
        ShowForm()
        ' The Settings tab's box is bound to CSVMakerLocation; this folder has no CSVMaker.exe.
        Form.TabControl1.SelectedTab = Form.CSVMapperOptions
        Form.txtKFIMakerLoc.Text = Folder
        ' The failure is expected in the application log, so a listener catches its text, and
        ' Finally removes it so that later tests don't write to this writer.
        Dim Log As New IO.StringWriter
        Dim Listener As New Diagnostics.TextWriterTraceListener(Log)
        Dim Listeners As Diagnostics.TraceListenerCollection = Global.CSVMapper.My.MyProject.Application.Log.TraceSource.Listeners
        Listeners.Add(Listener)
        Try
            Form.cmdTransform.PerformClick()
        Finally
            Listeners.Remove(Listener)
        End Try
        Assert.Contains("Unable to run transform", Log.ToString())
    End Sub

    <Fact>
    Public Sub KFIScreens_FillScreenList()
        ShowForm()
        Using Boxes As New MessageBoxes(DialogResult.OK)
            ' With no KFIScreens.csv in AppLocation, loading the screens shows one message naming
            ' the full path.
            ShowAttacheTab()
            Assert.Equal({"The KFI Screens file, " & Folder & "\KFIScreens.csv does not exist or cannot be accessed"}, Boxes.Texts)
        End Using
        WriteFile("KFIScreens.csv", "12,Sales Invoice" & vbLf & "14,Purchase Invoice" & vbLf)
        ' Loading again after the file is written fills the list with the second field of each
        ' line.
        Invoke(Form, "LoadKFIScreens")
        Assert.Equal({"Sales Invoice", "Purchase Invoice"}, Items(Form.cboKFIScreen))
    End Sub

    <Fact>
    Public Sub SourceDelimiterSetting_SplitsSourceHeader()
        ShowForm()
        ' The Settings tab's box is bound to SourceDelimiter.
        Form.TabControl1.SelectedTab = Form.CSVMapperOptions
        ' With ";" as the delimiter, the comma stays inside the second name, so the header splits
        ' into two columns.
        Form.TextBox1.Text = ";"
        Accept(Form.OpenFileDialogSource, WriteFile("people.csv", "Name;Amount,Total" & vbLf))
        Assert.Equal({"1 Name", "2 Amount,Total"}, Items(Form.lstSourceNames))
    End Sub

End Class
