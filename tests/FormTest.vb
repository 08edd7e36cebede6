Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows frmCSVMapper as the program does, with its settings pointed at a folder of the test's
''' own, and answers the program's message boxes.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Friend ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Friend ReadOnly Settings As Global.CSVMapper.My.MySettings = Global.CSVMapper.My.MySettings.Default
    Friend Form As Global.CSVMapper.frmCSVMapper

    Protected Sub New()
        Settings.AppLocation = Folder
        Settings.SourceDelimiter = ","
        ' The test's build output holds CSVMaker.exe, the stand-in converter.
        Settings.CSVMakerLocation = AppDomain.CurrentDomain.BaseDirectory
    End Sub

    Friend Function WriteFile(ByVal Name As String, ByVal Text As String) As String
        Dim Path As String = IO.Path.Combine(Folder, Name)
        IO.File.WriteAllText(Path, Text)
        Return Path
    End Function

    ''' <summary>
    ''' Shows the form; AppLocation holds actions.txt with these lines, or none when Nothing.
    ''' </summary>
    Friend Function ShowForm(Optional ByVal Actions As String = "Upper,Lower" & vbLf & "Total") As MessageBoxes
        If Actions IsNot Nothing Then WriteFile("actions.txt", Actions)
        Dim Boxes As New MessageBoxes(DialogResult.OK)
        Form = New Global.CSVMapper.frmCSVMapper
        Form.Show()
        Boxes.Dispose()
        Return Boxes
    End Function

    ''' <summary>
    ''' Loads people.csv (Name, Amount) as the source, maps Name, Amount ticked and the action Upper,
    ''' and names people.map as the map file.
    ''' </summary>
    Friend Function ArrangeMap() As String
        Accept(Form.OpenFileDialogSource, WriteFile("people.csv", "Name,Amount" & vbLf & "Ann,10" & vbLf & "Bob,20" & vbLf))
        For Each Index As Integer In {0, 1}
            Form.lstSourceNames.SelectedIndex = Index
            Form.cmdAdd.PerformClick()
        Next
        Form.lstDestOrder.SetItemChecked(1, True)
        Form.cboActions.SelectedIndex = 1
        Form.cmdAddAction.PerformClick()
        Form.txtMapFileName.Text = IO.Path.Combine(Folder, "people.map")
        Return Form.txtMapFileName.Text
    End Function

    ''' <summary>
    ''' As the KFI Options tab stands when the program is started with /Attache true: the tab shown
    ''' and the screens loaded from AppLocation by the program's own LoadKFIScreens.
    ''' </summary>
    Friend Sub ShowAttacheTab()
        Form.TabControl1.TabPages.Insert(1, Form.KFIOptions)
        Form.TabControl1.SelectedTab = Form.KFIOptions
        Call Invoke(Form, "LoadKFIScreens")
    End Sub

    ''' <summary>
    ''' Accepts FileName in the dialog, raising its FileOk event as the dialog does.
    ''' </summary>
    Friend Shared Sub Accept(ByVal Dialog As FileDialog, ByVal FileName As String)
        Dialog.FileName = FileName
        Invoke(Dialog, "OnFileOk", New System.ComponentModel.CancelEventArgs())
    End Sub

    Friend Shared Function Invoke(ByVal Target As Object, ByVal Name As String, ByVal ParamArray Arguments() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, Arguments)
    End Function

    Friend Shared Function Items(ByVal List As ListControl) As String()
        Dim Values As IList = If(TypeOf List Is ComboBox, CType(CType(List, ComboBox).Items, IList), CType(List, ListBox).Items)
        Return Values.Cast(Of Object).Select(Function(Item) List.GetItemText(Item)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        IO.Directory.Delete(Folder, True)
    End Sub

End Class

''' <summary>
''' While it lives, closes each message box that the program opens with the given answer, and keeps
''' the boxes' texts.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answer As DialogResult
    Private WithEvents Clock As New Timer With {.Interval = 50}

    Public Sub New(ByVal Answer As DialogResult)
        Me.Answer = Answer
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Box.GetType().Name = "MessageBoxForm" AndAlso Box.DialogResult = DialogResult.None Then
                Texts.Add(CStr(Box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Box)))
                Box.DialogResult = Answer
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub

End Class
