<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCSVMapper
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCSVMapper))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialogSource = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialogMap = New System.Windows.Forms.SaveFileDialog
        Me.SaveFileDialogDest = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialogOptions = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstDestOrder = New System.Windows.Forms.CheckedListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmdMake = New System.Windows.Forms.Button
        Me.cmdAddAction = New System.Windows.Forms.Button
        Me.cmdChooseMap = New System.Windows.Forms.Button
        Me.cmdMoveDown = New System.Windows.Forms.Button
        Me.txtMapFileName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdMoveUp = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cboActions = New System.Windows.Forms.ComboBox
        Me.lstSourceNames = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.KFIOptions = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ProcessSpeed = New System.Windows.Forms.NumericUpDown
        Me.cmdSaveOpts = New System.Windows.Forms.Button
        Me.cboKFIScreen = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdOpenOptions = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtOptionsFilename = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkMin = New System.Windows.Forms.CheckBox
        Me.CSVMapperOptions = New System.Windows.Forms.TabPage
        Me.btnChooseKFIPath = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtKFIMakerLoc = New System.Windows.Forms.TextBox
        Me.cmdChooseSource = New System.Windows.Forms.Button
        Me.txtSourceFileName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdTransform = New System.Windows.Forms.Button
        Me.cmdChooseDest = New System.Windows.Forms.Button
        Me.txtDestFilename = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenACSVMapFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveThisCSVMapFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.KFIOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ProcessSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CSVMapperOptions.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "arrowdown_blue16_h.ico")
        Me.ImageList1.Images.SetKeyName(1, "arrowleft_blue16_h.ico")
        Me.ImageList1.Images.SetKeyName(2, "arrowright_blue16_h.ico")
        Me.ImageList1.Images.SetKeyName(3, "arrowup_blue16_h.ico")
        Me.ImageList1.Images.SetKeyName(4, "lightning_bolt16_h.ico")
        Me.ImageList1.Images.SetKeyName(5, "folders16_h.ico")
        Me.ImageList1.Images.SetKeyName(6, "forward16_h.ico")
        Me.ImageList1.Images.SetKeyName(7, "open16_h.ico")
        Me.ImageList1.Images.SetKeyName(8, "save16_h.ico")
        Me.ImageList1.Images.SetKeyName(9, "Flow Chart.ico")
        Me.ImageList1.Images.SetKeyName(10, "preferences16_h.ico")
        '
        'OpenFileDialogSource
        '
        Me.OpenFileDialogSource.FileName = "OpenFileDialog1"
        '
        'SaveFileDialogMap
        '
        Me.SaveFileDialogMap.OverwritePrompt = False
        '
        'SaveFileDialogDest
        '
        '
        'OpenFileDialogOptions
        '
        Me.OpenFileDialogOptions.FileName = "OpenFileDialog1"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipTitle = "Mapping"
        '
        'lstDestOrder
        '
        Me.lstDestOrder.BackColor = System.Drawing.SystemColors.Window
        Me.lstDestOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDestOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstDestOrder.Location = New System.Drawing.Point(429, 72)
        Me.lstDestOrder.Name = "lstDestOrder"
        Me.lstDestOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDestOrder.Size = New System.Drawing.Size(302, 439)
        Me.lstDestOrder.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.lstDestOrder, "Tick to wrap fields in quotes or to force a comma after an action")
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.KFIOptions)
        Me.TabControl1.Controls.Add(Me.CSVMapperOptions)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(12, 63)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(766, 578)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.ImageIndex = 9
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(758, 551)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Mapping"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdMake)
        Me.Frame1.Controls.Add(Me.cmdAddAction)
        Me.Frame1.Controls.Add(Me.cmdChooseMap)
        Me.Frame1.Controls.Add(Me.cmdMoveDown)
        Me.Frame1.Controls.Add(Me.txtMapFileName)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.cmdMoveUp)
        Me.Frame1.Controls.Add(Me.cmdRemove)
        Me.Frame1.Controls.Add(Me.cmdAdd)
        Me.Frame1.Controls.Add(Me.cboActions)
        Me.Frame1.Controls.Add(Me.lstSourceNames)
        Me.Frame1.Controls.Add(Me.lstDestOrder)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(6, 6)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(744, 530)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        '
        'cmdMake
        '
        Me.cmdMake.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMake.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMake.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMake.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdMake.ImageIndex = 8
        Me.cmdMake.ImageList = Me.ImageList1
        Me.cmdMake.Location = New System.Drawing.Point(634, 16)
        Me.cmdMake.Name = "cmdMake"
        Me.cmdMake.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMake.Size = New System.Drawing.Size(100, 30)
        Me.cmdMake.TabIndex = 30
        Me.cmdMake.Text = "Make"
        Me.cmdMake.UseVisualStyleBackColor = False
        '
        'cmdAddAction
        '
        Me.cmdAddAction.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddAction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddAction.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddAction.ImageIndex = 4
        Me.cmdAddAction.ImageList = Me.ImageList1
        Me.cmdAddAction.Location = New System.Drawing.Point(319, 481)
        Me.cmdAddAction.Name = "cmdAddAction"
        Me.cmdAddAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddAction.Size = New System.Drawing.Size(101, 37)
        Me.cmdAddAction.TabIndex = 25
        Me.cmdAddAction.Text = "Add Action"
        Me.cmdAddAction.UseVisualStyleBackColor = False
        '
        'cmdChooseMap
        '
        Me.cmdChooseMap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChooseMap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChooseMap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChooseMap.ImageIndex = 5
        Me.cmdChooseMap.ImageList = Me.ImageList1
        Me.cmdChooseMap.Location = New System.Drawing.Point(598, 16)
        Me.cmdChooseMap.Name = "cmdChooseMap"
        Me.cmdChooseMap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChooseMap.Size = New System.Drawing.Size(30, 30)
        Me.cmdChooseMap.TabIndex = 27
        Me.cmdChooseMap.UseVisualStyleBackColor = False
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoveDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoveDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoveDown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdMoveDown.ImageIndex = 0
        Me.cmdMoveDown.ImageList = Me.ImageList1
        Me.cmdMoveDown.Location = New System.Drawing.Point(319, 291)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMoveDown.Size = New System.Drawing.Size(101, 37)
        Me.cmdMoveDown.TabIndex = 24
        Me.cmdMoveDown.Text = "Move Down"
        Me.cmdMoveDown.UseVisualStyleBackColor = False
        '
        'txtMapFileName
        '
        Me.txtMapFileName.AcceptsReturn = True
        Me.txtMapFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtMapFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMapFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMapFileName.Location = New System.Drawing.Point(104, 16)
        Me.txtMapFileName.MaxLength = 0
        Me.txtMapFileName.Name = "txtMapFileName"
        Me.txtMapFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMapFileName.Size = New System.Drawing.Size(481, 20)
        Me.txtMapFileName.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Map Filename:"
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoveUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoveUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoveUp.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdMoveUp.ImageIndex = 3
        Me.cmdMoveUp.ImageList = Me.ImageList1
        Me.cmdMoveUp.Location = New System.Drawing.Point(319, 248)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMoveUp.Size = New System.Drawing.Size(101, 37)
        Me.cmdMoveUp.TabIndex = 23
        Me.cmdMoveUp.Text = "Move Up"
        Me.cmdMoveUp.UseVisualStyleBackColor = False
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRemove.ImageIndex = 1
        Me.cmdRemove.ImageList = Me.ImageList1
        Me.cmdRemove.Location = New System.Drawing.Point(319, 115)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(101, 37)
        Me.cmdRemove.TabIndex = 22
        Me.cmdRemove.Text = "Remove"
        Me.cmdRemove.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd.ImageIndex = 2
        Me.cmdAdd.ImageList = Me.ImageList1
        Me.cmdAdd.Location = New System.Drawing.Point(319, 72)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(101, 37)
        Me.cmdAdd.TabIndex = 21
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cboActions
        '
        Me.cboActions.BackColor = System.Drawing.SystemColors.Window
        Me.cboActions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboActions.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboActions.Location = New System.Drawing.Point(11, 490)
        Me.cboActions.Name = "cboActions"
        Me.cboActions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboActions.Size = New System.Drawing.Size(301, 21)
        Me.cboActions.TabIndex = 4
        '
        'lstSourceNames
        '
        Me.lstSourceNames.BackColor = System.Drawing.SystemColors.Window
        Me.lstSourceNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSourceNames.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSourceNames.Location = New System.Drawing.Point(12, 72)
        Me.lstSourceNames.Name = "lstSourceNames"
        Me.lstSourceNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSourceNames.Size = New System.Drawing.Size(301, 407)
        Me.lstSourceNames.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Source columns"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(426, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(76, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Map columns"
        '
        'KFIOptions
        '
        Me.KFIOptions.BackColor = System.Drawing.Color.Transparent
        Me.KFIOptions.Controls.Add(Me.GroupBox1)
        Me.KFIOptions.Location = New System.Drawing.Point(4, 23)
        Me.KFIOptions.Name = "KFIOptions"
        Me.KFIOptions.Size = New System.Drawing.Size(758, 551)
        Me.KFIOptions.TabIndex = 2
        Me.KFIOptions.Text = "KFI Options"
        Me.KFIOptions.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.ProcessSpeed)
        Me.GroupBox1.Controls.Add(Me.cmdSaveOpts)
        Me.GroupBox1.Controls.Add(Me.cboKFIScreen)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmdOpenOptions)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtOptionsFilename)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkMin)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(744, 230)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Attache KFI Options"
        '
        'ProcessSpeed
        '
        Me.ProcessSpeed.Location = New System.Drawing.Point(106, 22)
        Me.ProcessSpeed.Name = "ProcessSpeed"
        Me.ProcessSpeed.Size = New System.Drawing.Size(93, 20)
        Me.ProcessSpeed.TabIndex = 33
        '
        'cmdSaveOpts
        '
        Me.cmdSaveOpts.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveOpts.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveOpts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveOpts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSaveOpts.ImageIndex = 8
        Me.cmdSaveOpts.ImageList = Me.ImageList1
        Me.cmdSaveOpts.Location = New System.Drawing.Point(632, 129)
        Me.cmdSaveOpts.Name = "cmdSaveOpts"
        Me.cmdSaveOpts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveOpts.Size = New System.Drawing.Size(94, 30)
        Me.cmdSaveOpts.TabIndex = 31
        Me.cmdSaveOpts.Text = "Save"
        Me.cmdSaveOpts.UseVisualStyleBackColor = False
        '
        'cboKFIScreen
        '
        Me.cboKFIScreen.BackColor = System.Drawing.SystemColors.Window
        Me.cboKFIScreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboKFIScreen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKFIScreen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboKFIScreen.Location = New System.Drawing.Point(102, 85)
        Me.cboKFIScreen.Name = "cboKFIScreen"
        Me.cboKFIScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboKFIScreen.Size = New System.Drawing.Size(481, 21)
        Me.cboKFIScreen.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(9, 129)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(85, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Options File:"
        '
        'cmdOpenOptions
        '
        Me.cmdOpenOptions.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenOptions.ImageIndex = 7
        Me.cmdOpenOptions.ImageList = Me.ImageList1
        Me.cmdOpenOptions.Location = New System.Drawing.Point(596, 129)
        Me.cmdOpenOptions.Name = "cmdOpenOptions"
        Me.cmdOpenOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenOptions.Size = New System.Drawing.Size(30, 30)
        Me.cmdOpenOptions.TabIndex = 28
        Me.cmdOpenOptions.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(9, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(85, 21)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "KFI Screen:"
        '
        'txtOptionsFilename
        '
        Me.txtOptionsFilename.AcceptsReturn = True
        Me.txtOptionsFilename.BackColor = System.Drawing.SystemColors.Window
        Me.txtOptionsFilename.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOptionsFilename.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOptionsFilename.Location = New System.Drawing.Point(102, 129)
        Me.txtOptionsFilename.MaxLength = 0
        Me.txtOptionsFilename.Name = "txtOptionsFilename"
        Me.txtOptionsFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOptionsFilename.Size = New System.Drawing.Size(481, 20)
        Me.txtOptionsFilename.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(10, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(90, 21)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Process Speed:"
        '
        'chkMin
        '
        Me.chkMin.BackColor = System.Drawing.SystemColors.Control
        Me.chkMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMin.Location = New System.Drawing.Point(106, 48)
        Me.chkMin.Name = "chkMin"
        Me.chkMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMin.Size = New System.Drawing.Size(326, 31)
        Me.chkMin.TabIndex = 13
        Me.chkMin.Text = "Minimise Attache while running unattended KFI"
        Me.chkMin.UseVisualStyleBackColor = False
        '
        'CSVMapperOptions
        '
        Me.CSVMapperOptions.BackColor = System.Drawing.Color.Transparent
        Me.CSVMapperOptions.Controls.Add(Me.Label10)
        Me.CSVMapperOptions.Controls.Add(Me.TextBox1)
        Me.CSVMapperOptions.Controls.Add(Me.btnChooseKFIPath)
        Me.CSVMapperOptions.Controls.Add(Me.Label6)
        Me.CSVMapperOptions.Controls.Add(Me.txtKFIMakerLoc)
        Me.CSVMapperOptions.ImageIndex = 10
        Me.CSVMapperOptions.Location = New System.Drawing.Point(4, 23)
        Me.CSVMapperOptions.Name = "CSVMapperOptions"
        Me.CSVMapperOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.CSVMapperOptions.Size = New System.Drawing.Size(758, 551)
        Me.CSVMapperOptions.TabIndex = 1
        Me.CSVMapperOptions.Text = "Settings"
        Me.CSVMapperOptions.UseVisualStyleBackColor = True
        '
        'btnChooseKFIPath
        '
        Me.btnChooseKFIPath.ImageIndex = 5
        Me.btnChooseKFIPath.ImageList = Me.ImageList1
        Me.btnChooseKFIPath.Location = New System.Drawing.Point(704, 32)
        Me.btnChooseKFIPath.Name = "btnChooseKFIPath"
        Me.btnChooseKFIPath.Size = New System.Drawing.Size(28, 28)
        Me.btnChooseKFIPath.TabIndex = 2
        Me.btnChooseKFIPath.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "CSV Maker Location"
        '
        'txtKFIMakerLoc
        '
        Me.txtKFIMakerLoc.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "CSVMakerLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtKFIMakerLoc.Location = New System.Drawing.Point(128, 37)
        Me.txtKFIMakerLoc.Name = "txtKFIMakerLoc"
        Me.txtKFIMakerLoc.Size = New System.Drawing.Size(570, 20)
        Me.txtKFIMakerLoc.TabIndex = 0
        Me.txtKFIMakerLoc.Text = My.MySettings.Default.CSVMakerLocation
        '
        'cmdChooseSource
        '
        Me.cmdChooseSource.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChooseSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChooseSource.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChooseSource.ImageIndex = 7
        Me.cmdChooseSource.ImageList = Me.ImageList1
        Me.cmdChooseSource.Location = New System.Drawing.Point(620, 27)
        Me.cmdChooseSource.Name = "cmdChooseSource"
        Me.cmdChooseSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChooseSource.Size = New System.Drawing.Size(30, 30)
        Me.cmdChooseSource.TabIndex = 26
        Me.cmdChooseSource.UseVisualStyleBackColor = False
        '
        'txtSourceFileName
        '
        Me.txtSourceFileName.AcceptsReturn = True
        Me.txtSourceFileName.BackColor = System.Drawing.SystemColors.Window
        Me.txtSourceFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSourceFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSourceFileName.Location = New System.Drawing.Point(126, 31)
        Me.txtSourceFileName.MaxLength = 0
        Me.txtSourceFileName.Name = "txtSourceFileName"
        Me.txtSourceFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSourceFileName.Size = New System.Drawing.Size(481, 20)
        Me.txtSourceFileName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(19, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Source File:"
        '
        'cmdTransform
        '
        Me.cmdTransform.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTransform.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTransform.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTransform.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTransform.ImageIndex = 6
        Me.cmdTransform.ImageList = Me.ImageList1
        Me.cmdTransform.Location = New System.Drawing.Point(656, 647)
        Me.cmdTransform.Name = "cmdTransform"
        Me.cmdTransform.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTransform.Size = New System.Drawing.Size(100, 30)
        Me.cmdTransform.TabIndex = 32
        Me.cmdTransform.Text = "Transform"
        Me.cmdTransform.UseVisualStyleBackColor = False
        '
        'cmdChooseDest
        '
        Me.cmdChooseDest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChooseDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChooseDest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChooseDest.ImageIndex = 5
        Me.cmdChooseDest.ImageList = Me.ImageList1
        Me.cmdChooseDest.Location = New System.Drawing.Point(620, 647)
        Me.cmdChooseDest.Name = "cmdChooseDest"
        Me.cmdChooseDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChooseDest.Size = New System.Drawing.Size(30, 30)
        Me.cmdChooseDest.TabIndex = 29
        Me.cmdChooseDest.UseVisualStyleBackColor = False
        '
        'txtDestFilename
        '
        Me.txtDestFilename.AcceptsReturn = True
        Me.txtDestFilename.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestFilename.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDestFilename.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDestFilename.Location = New System.Drawing.Point(126, 653)
        Me.txtDestFilename.MaxLength = 0
        Me.txtDestFilename.Name = "txtDestFilename"
        Me.txtDestFilename.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDestFilename.Size = New System.Drawing.Size(481, 20)
        Me.txtDestFilename.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(15, 650)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(85, 16)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Destination:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenACSVMapFileToolStripMenuItem, Me.SaveThisCSVMapFileToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenACSVMapFileToolStripMenuItem
        '
        Me.OpenACSVMapFileToolStripMenuItem.Name = "OpenACSVMapFileToolStripMenuItem"
        Me.OpenACSVMapFileToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.OpenACSVMapFileToolStripMenuItem.Text = "&Open a CSV Map file"
        '
        'SaveThisCSVMapFileToolStripMenuItem
        '
        Me.SaveThisCSVMapFileToolStripMenuItem.Name = "SaveThisCSVMapFileToolStripMenuItem"
        Me.SaveThisCSVMapFileToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SaveThisCSVMapFileToolStripMenuItem.Text = "&Save this CSV Map file"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(187, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "SourceDelimiter", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox1.Location = New System.Drawing.Point(128, 63)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = My.MySettings.Default.SourceDelimiter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Source Delimiter"
        '
        'frmCSVMapper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 692)
        Me.Controls.Add(Me.cmdChooseSource)
        Me.Controls.Add(Me.cmdTransform)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmdChooseDest)
        Me.Controls.Add(Me.txtDestFilename)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSourceFileName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmCSVMapper"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CSV Map Maker"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.KFIOptions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ProcessSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CSVMapperOptions.ResumeLayout(False)
        Me.CSVMapperOptions.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialogSource As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialogMap As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveFileDialogDest As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialogOptions As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ProcessSpeed As System.Windows.Forms.NumericUpDown
	Public WithEvents cmdTransform As System.Windows.Forms.Button
	Public WithEvents cmdSaveOpts As System.Windows.Forms.Button
	Public WithEvents cmdChooseDest As System.Windows.Forms.Button
	Public WithEvents cmdOpenOptions As System.Windows.Forms.Button
	Public WithEvents txtDestFilename As System.Windows.Forms.TextBox
	Public WithEvents cboKFIScreen As System.Windows.Forms.ComboBox
	Public WithEvents txtOptionsFilename As System.Windows.Forms.TextBox
	Public WithEvents chkMin As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents cmdMake As System.Windows.Forms.Button
	Public WithEvents cmdChooseMap As System.Windows.Forms.Button
	Public WithEvents txtMapFileName As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Friend WithEvents CSVMapperOptions As System.Windows.Forms.TabPage
	Friend WithEvents txtKFIMakerLoc As System.Windows.Forms.TextBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents btnChooseKFIPath As System.Windows.Forms.Button
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Public WithEvents cmdChooseSource As System.Windows.Forms.Button
	Public WithEvents cmdAddAction As System.Windows.Forms.Button
	Public WithEvents cmdMoveDown As System.Windows.Forms.Button
	Public WithEvents cmdMoveUp As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents cboActions As System.Windows.Forms.ComboBox
	Public WithEvents lstSourceNames As System.Windows.Forms.ListBox
	Public WithEvents lstDestOrder As System.Windows.Forms.CheckedListBox
	Public WithEvents txtSourceFileName As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents KFIOptions As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
	Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents OpenACSVMapFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents SaveThisCSVMapFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
#End Region

End Class
