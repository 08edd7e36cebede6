' Lets a user build a column map that turns a delimited source file into a destination CSV, then
' hands the map to an external CSVMaker program. The source file's header row fills lstSourceNames
' with labels such as "3 Amount". Those labels, together with "Action …" entries, are ordered in
' the checked list lstDestOrder, where the tick is the wrap flag. cmdMake writes the list to a map
' file, and BuildMap reads one back through the in-memory rsMap recordset. BuildMap finds source
' columns by position in lstSourceNames, so the source file must be loaded first. Options files
' carry speed, minimize and screen-id tags in the format that cmdSaveOpts writes and loadoptions
' parses.
Option Strict Off
Option Explicit On

Imports Scripting
Imports Scripting.IOMode
Imports Scripting.Tristate
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmCSVMapper
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared FileSystemObject used for every text read in the form (actions, screens, source
	''' header, options and map files).
	''' </summary>
	Public FSO As New Scripting.FileSystemObject
	Public ActionsFile As String
	Public KFIScreensFile As String
	Public SourceFileName As String
	''' <summary>
	''' Disconnected recordset of the source header columns, with zero-based ids; it is rebuilt by
	''' InitSource each time a source file is loaded.
	''' </summary>
	Public rsSourceNames As Recordset
	''' <summary>
	''' Disconnected recordset holding the rows of a map file read by BuildMap, in file order, with
	''' the fields SourceCol, DestCol, Action and Wrap.
	''' </summary>
	Public rsMap As Recordset
	
Private Declare Function ShellExecute Lib "shell32.dll"  Alias "ShellExecuteA"(ByVal hWnd As _
Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, _
ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
		
''' <summary>
''' Values follow the Windows show-window commands that can be given as nShowCmd; several names
''' share a value, for example MAXIMIZE and SHOWMAXIMIZED are both 3.
''' </summary>
Public Enum EShellShowConstants
	essSW_HIDE = 0 'Hides the window and activates another window.
	essSW_MAXIMIZE = 3 'Maximizes the window.
	essSW_MINIMIZE = 6 'Minimizes the window.
	essSW_SHOWMAXIMIZED = 3 'Activates the window and displays it as a maximized window.
	essSW_SHOWMINIMIZED = 2 'Activates the window and displays it as a minimized window.
	essSW_SHOWNORMAL = 1 'Activates and displays a window. If the window is minimized
	'or maximized, Windows restores it to its original size
	'and position. An application should specify this flag
	'when displaying the window for the first time.
	essSW_SHOWNOACTIVATE = 4 'Displays a window in its most recent size and position.
	'The active window remains active.
	essSW_SHOWNA = 8 'Displays the window in its current state. The active
	'window remains active.
	essSW_SHOWMINNOACTIVE = 7 'Displays the window as a minimized window. The active
	'window remains active.
	essSW_SHOWDEFAULT = 10 'Sets the show state based on the state of the program that
	'started the application.
	essSW_RESTORE = 9 'Activates and displays the window. If the window is
	'minimized or maximized, Windows restores it to its
	'original size and position. An application should
	'specify this flag when restoring a minimized window.
	essSW_SHOW = 5 'Activates the window and displays it in its current
	'size and position.
End Enum

''' <summary>
''' One entry of the KFI screens list; the combo box stores these, and ToString returning the name
''' makes the combo show names while the id stays available for saving options.
''' </summary>
Private Structure KFIScreen
    Dim ScreenID As Integer
    Dim ScreenName As String

    Sub New(ByVal _ScreenID As Integer, ByVal _ScreenName As String)
        Me.ScreenID = _ScreenID
        Me.ScreenName = _ScreenName
    End Sub

   Public Overrides Function ToString() As String
        Return ScreenName
    End Function

End Structure


	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
		' Adds the selected source label exactly as shown, for example "3 Amount"; the leading
		' number is what cmdMake later writes as the source column, and the same column may be
		' added more than once.
		If lstSourceNames.Items.Count() > 0 And lstSourceNames.SelectedIndex >= 0 Then
			lstDestOrder.Items.Add(lstSourceNames.Text)
		End If

	End Sub
	Private Sub cmdOpenOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenOptions.Click
		With OpenFileDialogOptions
			.FileName = txtOptionsFilename.Text
			.Title = "Choose Options filename"
            .InitialDirectory = My.Settings.OptionsFolder
			.ShowDialog()
		End With
		
	End Sub
	Private Sub cmdAddAction_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddAction.Click
		' The "Action " prefix, with its single space, is what cmdMake and BuildMap use to tell
		' action entries from source columns.
		lstDestOrder.Items.Add("Action " & cboActions.Text)
	End Sub
	Private Sub cmdChooseDest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseDest.Click
		With SaveFileDialogDest
            .InitialDirectory = My.Settings.DestFolder
			.FileName = txtDestFilename.Text
			.Title = "Choose Destination filename"
			.ShowDialog()
		End With
		
	End Sub
	Private Sub cmdChooseMap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseMap.Click, OpenACSVMapFileToolStripMenuItem.Click
		With SaveFileDialogMap
			.FileName = txtMapFileName.Text()
			.Title = "Choose Map filename"
			.InitialDirectory = My.Settings.MapFolder
			.ShowDialog()
		End With
	End Sub
	''' <summary>
	''' Writes a header and then one line per lstDestOrder item, with destcol as the 1-based list
	''' position and wrap as the item's check state, written as True or False. For example, "2
	''' Surname" unticked at position 0 becomes "2,1,0,False", and a ticked "Action &lt;SKIP
	''' FIELD&gt;" at position 1 becomes "0,2,&lt;SKIP FIELD&gt;,True".
	''' </summary>
	Private Sub cmdMake_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMake.Click, SaveThisCSVMapFileToolStripMenuItem.Click
		Dim MapFile As System.IO.StreamWriter
		Dim i As Short
		Dim intSpace As Short
		Dim mapline As String
		Try
			MapFile = New System.IO.StreamWriter(txtMapFileName.Text, False)
			MapFile.WriteLine("sourcecol,destcol,action,wrap")
			For i = 0 To lstDestOrder.Items.Count - 1
				' The first space separates the column number or the word "Action" from the rest
				' of the item text.
				intSpace = InStr(1, VB6.GetItemString(lstDestOrder, i), " ")
				If Mid(VB6.GetItemString(lstDestOrder, i), 1, intSpace - 1) = "Action" Then
					' Len(Trim(s)) - intSpace is the length of everything after the space. For
					' "Action <SKIP FIELD>" that is 19 - 7 = 12 characters, taken from position 8.
					mapline = "0," & i + 1 & "," & Mid(VB6.GetItemString(lstDestOrder, i), intSpace + 1, Len(Trim(VB6.GetItemString(lstDestOrder, i))) - intSpace) & "," & lstDestOrder.GetItemChecked(i)
				Else
					' For a source item, only the number before the space is kept, so the map
					' refers to the source column by its 1-based position and not by its name.
					mapline = Mid(VB6.GetItemString(lstDestOrder, i), 1, intSpace - 1) & "," & i + 1 & ",0," & lstDestOrder.GetItemChecked(i)
				End If
				MapFile.WriteLine(mapline)
			Next i
			MapFile.Close()
			MsgBox("Map file created", MsgBoxStyle.Information)
		Catch eFile As IO.IOException
			MsgBox("Unable to create map file " & txtMapFileName.Text & vbCrLf & _
			eFile.Message)
		End Try
	End Sub
	Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
		If lstDestOrder.Items.Count() > 0 And lstDestOrder.SelectedIndex >= 0 Then
			lstDestOrder.Items.RemoveAt(lstDestOrder.SelectedIndex)
		End If
	End Sub
	''' <summary>
	''' The actions file path is built from the application location setting before LoadActions
	''' needs it.
	''' </summary>
	Private Sub frmKFIMapper_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ActionsFile = My.Settings.AppLocation & "\actions.txt"
		Call LoadActions()
		' The screens list is loaded only when GetBoolArg("Attache") returns true.
		If GetBoolArg("Attache") Then
			Call LoadKFIScreens()
		Else
			' Without the KFI Options page, when GetBoolArg("Attache") is false, the screen list and
			' options controls cannot be reached.
			TabControl1.Controls.Remove(KFIOptions)
		End If
		' Both recordsets are created at load, so later code can always find rsSourceNames and
		' rsMap already set.
		Call InitSource()
		Call InitMapping()
	End Sub
	
	''' <summary>
	''' Gives rsMap a fresh, empty in-memory recordset. Fields appended before Open, with no
	''' connection, make it a standalone table whose column order (SourceCol, DestCol, Action, Wrap)
	''' matches the map file's column order, which BuildMap relies on when it assigns by index.
	''' </summary>
	Private Sub InitMapping()
		' An existing recordset is closed and released only if it is open; otherwise it is simply
		' replaced by the new one.
		If Not rsMap Is Nothing Then
			If rsMap.State = ObjectStateEnum.adStateOpen Then
				rsMap.Close()
				rsMap = Nothing
			End If
		End If
		rsMap = New ADODB.Recordset
		With rsMap
			.CursorType = CursorTypeEnum.adOpenKeyset
			.Fields.Append("SourceCol", DataTypeEnum.adInteger)
			.Fields.Append("DestCol", DataTypeEnum.adInteger)
			.Fields.Append("Action", DataTypeEnum.adVariant)
			.Fields.Append("Wrap", DataTypeEnum.adBoolean)
			.Open()
		End With
		
	End Sub
	
	''' <summary>
	''' Resets rsSourceNames to an empty in-memory table in the same way that InitMapping resets
	''' rsMap, so reloading a source file does not keep the previous file's columns.
	''' </summary>
	Private Sub InitSource()
		If Not rsSourceNames Is Nothing Then
			If rsSourceNames.State = ObjectStateEnum.adStateOpen Then
				rsSourceNames.Close()
				rsSourceNames = Nothing
			End If
		End If
		rsSourceNames = New ADODB.Recordset
		With rsSourceNames
			.CursorType = CursorTypeEnum.adOpenKeyset
			.Fields.Append("SourceColId", DataTypeEnum.adInteger)
			.Fields.Append("SourceColName", DataTypeEnum.adVariant)
			.Open()
		End With
	End Sub
	
	''' <summary>
	''' Reads KFIScreens.csv from the application location, one "id,name" pair per line, into
	''' cboKFIScreen. The id text becomes an Integer through late binding under Option Strict Off.
	''' </summary>
	Private Sub LoadKFIScreens()
        KFIScreensFile = My.Settings.AppLocation & "\KFIScreens.csv"
		Dim ScreenLine As Object
		cboKFIScreen.Items.Clear()
		If FSO.FileExists(KFIScreensFile) Then
			With FSO.OpenTextFile(KFIScreensFile, ForReading)
				Do Until .AtEndOfStream
                    ScreenLine = .ReadLine
                    Dim ScreenFields As Object = Split(ScreenLine, ",")
                    cboKFIScreen.Items.Add(New KFIScreen(ScreenFields(0), ScreenFields(1)))
                Loop
                .Close()
            End With
        Else
            MsgBox("The KFI Screens file, " & KFIScreensFile & " does not exist or cannot be accessed", MsgBoxStyle.Critical)
        End If

    End Sub
	
	''' <summary>
	''' Fills cboActions with "&lt;SKIP FIELD&gt;" first, then every comma-separated value on every
	''' line of actions.txt. A line such as "Upper,Lower" therefore gives two actions, and a missing
	''' file leaves only the skip entry.
	''' </summary>
	Private Sub LoadActions()
		Dim i As Short
		Dim Actions As Object
		Dim ActionLine As Object
		cboActions.Items.Clear()
		cboActions.Items.Add("<SKIP FIELD>")
		If FSO.FileExists(ActionsFile) Then
			With FSO.OpenTextFile(ActionsFile, ForReading)
				Do Until .AtEndOfStream
					ActionLine = .ReadLine
					Actions = Split(ActionLine, ",")
					For i = 0 To UBound(Actions)
						cboActions.Items.Add(Actions(i))
					Next 
				Loop 
				.Close()
			End With
        Else
            MsgBox("The actions.txt file does not exist or cannot be accessed", MsgBoxStyle.Critical)
        End If
    End Sub
	
	''' <summary>
	''' Reads only the first line of the chosen source file as its header and splits it on the
	''' configured SourceDelimiter. Each column is stored with a zero-based id, but it is listed as
	''' "i+1 name"; for example, header "Id,Name" gives the labels "1 Id" and "2 Name".
	''' </summary>
	Private Sub LoadSourceFieldNames()
		Dim i As Short
		Dim SourceFields As Object
		Dim SourceFieldLine As String
		lstSourceNames.Items.Clear()
		If FSO.FileExists(txtSourceFileName.Text) Then
			' The recordset is reset only when the file exists; the list box is cleared in either
			' case.
			Call InitSource()
			With FSO.OpenTextFile(txtSourceFileName.Text, ForReading)
				SourceFieldLine = .ReadLine
				SourceFields = Split(SourceFieldLine, My.Settings.SourceDelimiter)
				For i = 0 To UBound(SourceFields)
					rsSourceNames.AddNew()
					rsSourceNames.Fields("SourceColId").Value = i
					rsSourceNames.Fields("SourceColName").Value = SourceFields(i)
					rsSourceNames.Update()
					lstSourceNames.Items.Add(CStr(i + 1) & " " & SourceFields(i))
				Next i
				.Close()
			End With
        Else
            MsgBox("The source file does not exist or cannot be accessed", MsgBoxStyle.Critical)
        End If
    End Sub
	
	''' <summary>
	''' Double-clicking an item in the destination list removes it, in the same way as the Remove
	''' button.
	''' </summary>
	Private Sub lstDestOrder_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstDestOrder.DoubleClick
        Call cmdRemove_Click(cmdRemove, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Double-clicking a source name adds it to the destination list, in the same way as the Add
	''' button.
	''' </summary>
	Private Sub lstSourceNames_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSourceNames.DoubleClick
		Call cmdAdd_Click(cmdAdd, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Moves the selected destination item up one place by removing it and inserting its text
	''' again. The check state is read first and applied again, because a reinserted string starts
	''' unticked. Nothing happens for the top item (index 0) or when there is no selection (index
	''' -1).
	''' </summary>
	Private Sub cmdMoveUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoveUp.Click
		Dim j As Short
		Dim str As String
		With lstDestOrder
			If .SelectedIndex > 0 Then
				j = .SelectedIndex
				str = VB6.GetItemString(lstDestOrder, .SelectedIndex)
				Dim Ticked As Boolean = .GetItemChecked(j)
				.Items.RemoveAt(.SelectedIndex)
				.Items.Insert(j - 1, str)
				.SetItemChecked(j - 1, Ticked)
				.SelectedIndex = j - 1
			End If
		End With
	End Sub
	''' <summary>
	''' Mirror of cmdMoveUp_Click. The bounds test stops the last item from moving and ignores an
	''' empty selection.
	''' </summary>
	Private Sub cmdMoveDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMoveDown.Click
		Dim j As Short
		Dim str As String
		With lstDestOrder
			If (.SelectedIndex < .Items.Count - 1) And (.SelectedIndex <> -1) Then
				j = .SelectedIndex
				str = VB6.GetItemString(lstDestOrder, .SelectedIndex)
				Dim Ticked As Boolean = .GetItemChecked(j)
				.Items.RemoveAt(.SelectedIndex)
				.Items.Insert(j + 1, str)
				.SetItemChecked(j + 1, Ticked)
				.SelectedIndex = j + 1
			End If
		End With
	End Sub
	
	''' <summary>
	''' Reads the whole options file at once, removes every "&lt;" and splits on "&gt;". For
	''' example, "&lt;Speed=5&gt;&lt;Minimize&gt;&lt;Object_ID=#12&gt;" becomes "Speed=5",
	''' "Minimize", "Object_ID=#12" and a final empty string, and each part is tested on its own.
	''' </summary>
	Private Sub loadoptions()
		If FSO.FileExists(txtOptionsFilename.Text) Then
			With FSO.OpenTextFile(txtOptionsFilename.Text, ForReading)
				Dim dStr As String
				Dim b As Short
				Dim Start As Short
				Dim Finish As Short
				chkMin.CheckState = System.Windows.Forms.CheckState.Unchecked
                Dim Options() As String
                Do Until .AtEndOfStream
                    ' ReadAll consumes the stream, so this loop body runs once.
                    dStr = .ReadAll
                    dStr = Replace(dStr, "<", "")
                    Options = Split(dStr, ">")
                Loop
                chkMin.CheckState = System.Windows.Forms.CheckState.Unchecked
                For b = LBound(Options) To UBound(Options)
                    Debug.Print(Options(b))
                    If InStr(1, Options(b), "Minimize") > 0 Then
                        chkMin.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                    Start = InStr(1, Options(b), "=")
                    ' Finish = Len - 1, so Finish - Start + 1 equals Len - Start, which is
                    ' everything after the marker. For "Speed=10", Start is 6 and the length taken
                    ' is 2, which gives "10".
                    Finish = Len(Options(b)) - 1
                    If InStr(1, Options(b), "Speed") > 0 Then
                        ProcessSpeed.Value = Val(Mid(Options(b), Start + 1, Finish - Start + 1))
                    End If
                    If InStr(1, Options(b), "Object_ID") > 0 Then
                        ' For "Object_ID=#12", Start becomes 11 and Finish is 12, so "12" is
                        ' taken. The loop then matches that text against each screen's id and
                        ' selects the screen by its name.
                        Start = InStr(1, Options(b), "#")
                        dStr = Mid(Options(b), Start + 1, Finish - Start + 1)
                        For Each SelectedScreen As KFIScreen In cboKFIScreen.Items
                            If SelectedScreen.ScreenID.ToString = dStr Then
                                cboKFIScreen.Text = SelectedScreen.ScreenName
                            End If
                        Next
                    End If
                Next b
                .Close()
            End With
        Else
            MsgBox("The options file does not exist or cannot be accessed", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Line-based reader for options files that put each tag on its own line. The value sits
    ''' between "=" (or "#") and "&gt;", so "&lt;Speed=5&gt;" gives Mid(line, 7, 1) = "5". The
    ''' Object_ID value is put into the combo text as the raw id and is not matched to a screen
    ''' name.
    ''' </summary>
    Private Sub loadoptions2()
        If FSO.FileExists(txtOptionsFilename.Text) Then
            With FSO.OpenTextFile(txtOptionsFilename.Text, ForReading)
                Dim Options As String
                Dim infoline As String
                Dim Start As Short
                Dim Finish As Short
                chkMin.CheckState = System.Windows.Forms.CheckState.Unchecked
                Do Until .AtEndOfStream
                    infoline = .ReadLine
                    Start = InStr(1, infoline, "=")
                    Finish = InStr(1, infoline, ">")

                    If InStr(1, infoline, "<Minimize>") > 0 Then
                        chkMin.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                    If InStr(1, infoline, "Speed") > 0 Then
                        ProcessSpeed.Value = Val(Mid(infoline, Start + 1, Finish - Start - 1))
                    End If
                    If InStr(1, infoline, "<Object_ID") > 0 Then
                        Start = InStr(1, infoline, "#")
                        Options = Mid(infoline, Start + 1, Finish - Start - 1)
                        cboKFIScreen.Text = Options
                    End If

                Loop
                .Close()
            End With
        Else
            MsgBox("The options file does not exist or cannot be accessed", MsgBoxStyle.Critical)
        End If

    End Sub
	
	''' <summary>
	''' Loads a map file into a fresh rsMap, then rebuilds lstDestOrder from it in file order. The
	''' destcol values are stored but do not decide the order of the list.
	''' </summary>
	Private Sub BuildMap()
        Call InitMapping()
        If FSO.FileExists(txtMapFileName.Text) Then
            With FSO.OpenTextFile(txtMapFileName.Text, ForReading)
                Dim MapFields As Object
                Dim MapLine As Object
                Dim j As Short
                ' The first line is the "sourcecol,destcol,action,wrap" header that cmdMake
                ' writes.
                .SkipLine()
                Do Until .AtEndOfStream
                    MapLine = .ReadLine
                    MapFields = Split(MapLine, ",")
                    rsMap.AddNew()
                    For j = 0 To UBound(MapFields)
                        ' The fields are filled by position, so the file's columns must keep the
                        ' order sourcecol, destcol, action, wrap.
                        rsMap.Fields(j).Value = MapFields(j)
                    Next j
                    rsMap.Update()
                Loop
                .Close()
            End With
        Else
            MsgBox("The Map file does not exist or cannot be accessed", MsgBoxStyle.Critical)
        End If
        lstDestOrder.Items.Clear()
        If rsMap.RecordCount > 0 Then
            With rsMap
                .MoveFirst()
                Dim DestFieldname As String
                Do Until .EOF
                    ' A source column of 0 marks an action row; any other value is a 1-based
                    ' position in lstSourceNames.
                    If rsMap.Fields("SourceCol").Value = 0 Then
                        lstDestOrder.Items.Add("Action " & rsMap.Fields("Action").Value)
                        If rsMap.Fields("Wrap").Value = True Then
                            lstDestOrder.SetItemChecked(lstDestOrder.Items.Count() - 1, True)
                        End If
                    Else
                        ' The source column is looked up in the current lstSourceNames by
                        ' position, so the matching source file must already be loaded. For
                        ' example, SourceCol 3 gives the label at index 2, such as "3 Amount".
                        DestFieldname = VB6.GetItemString(lstSourceNames, rsMap.Fields("SourceCol").Value - 1)
                        lstDestOrder.Items.Add(DestFieldname)
                        If rsMap.Fields("Wrap").Value = True Then
                            lstDestOrder.SetItemChecked(lstDestOrder.Items.Count() - 1, True)
                        End If
                    End If
                    .MoveNext()
                Loop
            End With
        End If
    End Sub

    ''' <summary>
    ''' The map dialog serves for both choosing and saving. Only a file that already exists updates
    ''' the text box and the remembered folder, and only then is loading its mapping offered.
    ''' </summary>
    Private Sub SaveFileDialogMap_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialogMap.FileOk
        If IO.File.Exists(SaveFileDialogMap.FileName) Then
            txtMapFileName.Text = SaveFileDialogMap.FileName
            My.Settings.MapFolder = IO.Path.GetDirectoryName(SaveFileDialogMap.FileName)
            If MsgBox("Do you want to load the mapping from this file ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call BuildMap()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any chosen destination name is accepted, and its folder is remembered for the next time.
    ''' </summary>
    Private Sub SaveFileDialogDest_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialogDest.FileOk
        txtDestFilename.Text = SaveFileDialogDest.FileName
        My.Settings.DestFolder = IO.Path.GetDirectoryName(SaveFileDialogDest.FileName)
    End Sub

    ''' <summary>
    ''' Choosing an existing source file immediately reloads the header columns into lstSourceNames
    ''' and rsSourceNames.
    ''' </summary>
    Private Sub OpenFileDialogSource_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogSource.FileOk
        If IO.File.Exists(OpenFileDialogSource.FileName) Then
            txtSourceFileName.Text = OpenFileDialogSource.FileName
            My.Settings.SourceFolder = IO.Path.GetDirectoryName(OpenFileDialogSource.FileName)
            Call LoadSourceFieldNames()
        End If
    End Sub

    ''' <summary>
    ''' The folder is saved after the optional load, whether or not the user chose to load.
    ''' </summary>
    Private Sub OpenFileDialogOptions_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogOptions.FileOk
        If IO.File.Exists(OpenFileDialogOptions.FileName) Then
            txtOptionsFilename.Text = OpenFileDialogOptions.FileName
            If MsgBox("Do you want to load the options from this file ? ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call loadoptions()
            End If
            My.Settings.OptionsFolder = IO.Path.GetDirectoryName(OpenFileDialogOptions.FileName)
        End If
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The dialog starts at the current path only if that folder exists. The text box then takes
    ''' whatever SelectedPath holds after the dialog closes, including when it was cancelled.
    ''' </summary>
    Private Sub btnChooseKFIPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChooseKFIPath.Click
        If My.Computer.FileSystem.DirectoryExists(txtKFIMakerLoc.Text) Then
            FolderBrowserDialog1.SelectedPath = txtKFIMakerLoc.Text
        End If
        With FolderBrowserDialog1
            .ShowDialog()
            txtKFIMakerLoc.Text = FolderBrowserDialog1.SelectedPath
        End With
    End Sub

    ''' <summary>
    ''' Builds one command line for CSVMaker.exe with quoted "/&lt;name&gt;=value" arguments for
    ''' map, source, destination and delimiter, plus options when an options file is named and
    ''' exists. The delimiter comes from the same setting that split the source header.
    ''' </summary>
    Private Sub cmdTransform_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransform.Click
        Dim cmd As String
        If txtOptionsFilename.Text <> "" And FSO.FileExists(txtOptionsFilename.Text) Then
            cmd = """" & My.Settings.CSVMakerLocation & "\CSVMaker.exe"" ""/<map>=" & txtMapFileName.Text & """ ""/<source>=" & txtSourceFileName.Text & """  ""/<dest>=" & txtDestFilename.Text & """ ""/<options>=" & txtOptionsFilename.Text & """ ""/<delimiter>=" & My.Settings.SourceDelimiter & """"
        Else
            cmd = """" & My.Settings.CSVMakerLocation & "\CSVMaker.exe"" ""/<map>=" & txtMapFileName.Text & """ ""/<source>=" & txtSourceFileName.Text & """  ""/<dest>=" & txtDestFilename.Text & """ ""/<delimiter>=" & My.Settings.SourceDelimiter & """"
        End If

        Try
            ' The program runs hidden and without waiting; any failure to start it is written only
            ' to the application log, not shown to the user.
            Shell(cmd, AppWinStyle.Hide)
        Catch ex As Exception
            My.Application.Log.WriteEntry("Unable to run transform " & vbCrLf & ex.Message)
        End Try
    End Sub
	
	Private Sub cmdChooseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChooseSource.Click
        With OpenFileDialogSource
            ' A stale or missing path is cleared so that the dialog does not open on a file that
            ' is gone.
            If IO.File.Exists(txtSourceFileName.Text) Then
                .FileName = txtSourceFileName.Text
            Else
                .FileName = ""
            End If
            .InitialDirectory = My.Settings.SourceFolder
            .Title = "Choose a Source CSV file"
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Writes a single line in the tag format that loadoptions parses, for example
    ''' "&lt;Speed=5&gt;&lt;Minimize&gt;&lt;Object_ID=#12&gt;". The screen id comes from the
    ''' selected KFIScreen, not from the combo's text.
    ''' </summary>
    Private Sub cmdSaveOpts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveOpts.Click
        Dim OptionsFile As System.IO.StreamWriter
        Dim optstr As String
        Try
            OptionsFile = New System.IO.StreamWriter(txtOptionsFilename.Text, False)
        Catch eFile As IO.IOException
            MsgBox("Unable to create options file " & txtOptionsFilename.Text & vbCrLf & eFile.Message)
            ' If the file cannot be created, the handler stops here, so nothing is written.
            Exit Sub
        End Try

        optstr = ""
        With OptionsFile
            optstr = optstr & "<Speed=" & ProcessSpeed.Value & ">"
            If chkMin.CheckState = Windows.Forms.CheckState.Checked Then
                optstr = optstr & "<Minimize>"
            End If
            Dim SelectedScreen As KFIScreen = cboKFIScreen.SelectedItem
            optstr = optstr & "<Object_ID=#" & SelectedScreen.ScreenID.ToString & ">"
            .WriteLine(optstr)
            .Close()
        End With


    End Sub
End Class
