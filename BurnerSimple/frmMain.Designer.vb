<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblTitleName As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents cmdSelectImage As System.Windows.Forms.Button
    Public WithEvents txtImagePath As System.Windows.Forms.TextBox
    Public WithEvents cmdBurnImage As System.Windows.Forms.Button
    Public WithEvents cBurner1 As AxBurner_ActiveX.AxcBurner
	Public CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdBurn As System.Windows.Forms.Button
    Public WithEvents txtVolumeName As System.Windows.Forms.TextBox
    Public WithEvents chkISO As System.Windows.Forms.CheckBox
    Public WithEvents chkUDF As System.Windows.Forms.CheckBox
    Public WithEvents chkJOLIET As System.Windows.Forms.CheckBox
    Public WithEvents cmdRemoveItem As System.Windows.Forms.Button
    Public WithEvents cmdAddTree As System.Windows.Forms.Button
    Public WithEvents cmdAddFile As System.Windows.Forms.Button
    Public WithEvents List1 As System.Windows.Forms.ListBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents cboDrivers As System.Windows.Forms.ComboBox
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblTitleName = New System.Windows.Forms.Label
        Me.cmdSelectImage = New System.Windows.Forms.Button
        Me.txtImagePath = New System.Windows.Forms.TextBox
        Me.cmdBurnImage = New System.Windows.Forms.Button
        Me.cBurner1 = New AxBurner_ActiveX.AxcBurner
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdBurn = New System.Windows.Forms.Button
        Me.txtVolumeName = New System.Windows.Forms.TextBox
        Me.chkISO = New System.Windows.Forms.CheckBox
        Me.chkUDF = New System.Windows.Forms.CheckBox
        Me.chkJOLIET = New System.Windows.Forms.CheckBox
        Me.cmdRemoveItem = New System.Windows.Forms.Button
        Me.cmdAddTree = New System.Windows.Forms.Button
        Me.cmdAddFile = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.cboDrivers = New System.Windows.Forms.ComboBox
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Picture1.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        CType(Me.cBurner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "CD/DVD Burner ActiveX - Sample"
        Me.ClientSize = New System.Drawing.Size(658, 666)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmMain"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(63, Byte), CType(63, Byte), CType(63, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.InactiveBorder
        Me.Picture1.Size = New System.Drawing.Size(809, 57)
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.TabIndex = 26
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.None
        Me.Picture1.CausesValidation = True
        Me.Picture1.Enabled = True
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.TabStop = True
        Me.Picture1.Visible = True
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Name = "Picture1"
        '
        'lblTitle
        '
        Me.lblTitle.Text = "ActiveX (OCX) component to burn CD and DVD from dirs, files and ISO images using " & _
            "IMAPI2."
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Size = New System.Drawing.Size(442, 13)
        Me.lblTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblTitle.TabIndex = 21
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Enabled = True
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.UseMnemonic = True
        Me.lblTitle.Visible = True
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTitle.Name = "lblTitle"
        '
        'lblTitleName
        '
        Me.lblTitleName.Text = "CD/DVD Burner ActiveX"
        Me.lblTitleName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitleName.ForeColor = System.Drawing.Color.White
        Me.lblTitleName.Size = New System.Drawing.Size(194, 19)
        Me.lblTitleName.Location = New System.Drawing.Point(8, 8)
        Me.lblTitleName.TabIndex = 27
        Me.lblTitleName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitleName.Enabled = True
        Me.lblTitleName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitleName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitleName.UseMnemonic = True
        Me.lblTitleName.Visible = True
        Me.lblTitleName.AutoSize = True
        Me.lblTitleName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTitleName.Name = "lblTitleName"
        '
        'cmdSelectImage
        '
        Me.cmdSelectImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSelectImage.Text = "Select Image"
        Me.cmdSelectImage.Size = New System.Drawing.Size(105, 25)
        Me.cmdSelectImage.Location = New System.Drawing.Point(432, 608)
        Me.cmdSelectImage.TabIndex = 25
        Me.cmdSelectImage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectImage.CausesValidation = True
        Me.cmdSelectImage.Enabled = True
        Me.cmdSelectImage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelectImage.TabStop = True
        Me.cmdSelectImage.Name = "cmdSelectImage"
        '
        'txtImagePath
        '
        Me.txtImagePath.AutoSize = False
        Me.txtImagePath.Size = New System.Drawing.Size(401, 25)
        Me.txtImagePath.Location = New System.Drawing.Point(16, 608)
        Me.txtImagePath.TabIndex = 23
        Me.txtImagePath.Text = "C:\myimage.iso"
        Me.txtImagePath.AcceptsReturn = True
        Me.txtImagePath.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtImagePath.BackColor = System.Drawing.SystemColors.Window
        Me.txtImagePath.CausesValidation = True
        Me.txtImagePath.Enabled = True
        Me.txtImagePath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtImagePath.HideSelection = True
        Me.txtImagePath.ReadOnly = False
        Me.txtImagePath.MaxLength = 0
        Me.txtImagePath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtImagePath.Multiline = False
        Me.txtImagePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtImagePath.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtImagePath.TabStop = True
        Me.txtImagePath.Visible = True
        Me.txtImagePath.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtImagePath.Name = "txtImagePath"
        '
        'cmdBurnImage
        '
        Me.cmdBurnImage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBurnImage.Text = "Burn Image"
        Me.cmdBurnImage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdBurnImage.Size = New System.Drawing.Size(97, 25)
        Me.cmdBurnImage.Location = New System.Drawing.Point(544, 608)
        Me.cmdBurnImage.TabIndex = 22
        Me.cmdBurnImage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBurnImage.CausesValidation = True
        Me.cmdBurnImage.Enabled = True
        Me.cmdBurnImage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBurnImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBurnImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBurnImage.TabStop = True
        Me.cmdBurnImage.Name = "cmdBurnImage"
        '
        'cBurner1
        '
        Me.cBurner1.OcxState = CType(resources.GetObject("cBurner1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cBurner1.Location = New System.Drawing.Point(480, 272)
        Me.cBurner1.Name = "cBurner1"
        '
        'cmdCancel
        '
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.Location = New System.Drawing.Point(104, 520)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        '
        'cmdBurn
        '
        Me.cmdBurn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBurn.Text = "Burn"
        Me.cmdBurn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdBurn.Size = New System.Drawing.Size(81, 25)
        Me.cmdBurn.Location = New System.Drawing.Point(16, 520)
        Me.cmdBurn.TabIndex = 17
        Me.cmdBurn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBurn.CausesValidation = True
        Me.cmdBurn.Enabled = True
        Me.cmdBurn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBurn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBurn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBurn.TabStop = True
        Me.cmdBurn.Name = "cmdBurn"
        '
        'txtVolumeName
        '
        Me.txtVolumeName.AutoSize = False
        Me.txtVolumeName.Size = New System.Drawing.Size(281, 25)
        Me.txtVolumeName.Location = New System.Drawing.Point(360, 480)
        Me.txtVolumeName.TabIndex = 15
        Me.txtVolumeName.Text = "MyVolumeName"
        Me.txtVolumeName.AcceptsReturn = True
        Me.txtVolumeName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtVolumeName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVolumeName.CausesValidation = True
        Me.txtVolumeName.Enabled = True
        Me.txtVolumeName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVolumeName.HideSelection = True
        Me.txtVolumeName.ReadOnly = False
        Me.txtVolumeName.MaxLength = 0
        Me.txtVolumeName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVolumeName.Multiline = False
        Me.txtVolumeName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVolumeName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtVolumeName.TabStop = True
        Me.txtVolumeName.Visible = True
        Me.txtVolumeName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtVolumeName.Name = "txtVolumeName"
        '
        'chkISO
        '
        Me.chkISO.Text = "ISO"
        Me.chkISO.Size = New System.Drawing.Size(105, 17)
        Me.chkISO.Location = New System.Drawing.Point(360, 408)
        Me.chkISO.TabIndex = 13
        Me.chkISO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkISO.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkISO.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkISO.BackColor = System.Drawing.SystemColors.Control
        Me.chkISO.CausesValidation = True
        Me.chkISO.Enabled = True
        Me.chkISO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkISO.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkISO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkISO.Appearance = System.Windows.Forms.Appearance.Normal
        Me.chkISO.TabStop = True
        Me.chkISO.Visible = True
        Me.chkISO.Name = "chkISO"
        '
        'chkUDF
        '
        Me.chkUDF.Text = "UDF"
        Me.chkUDF.Size = New System.Drawing.Size(105, 17)
        Me.chkUDF.Location = New System.Drawing.Point(360, 432)
        Me.chkUDF.TabIndex = 12
        Me.chkUDF.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkUDF.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkUDF.BackColor = System.Drawing.SystemColors.Control
        Me.chkUDF.CausesValidation = True
        Me.chkUDF.Enabled = True
        Me.chkUDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUDF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUDF.Appearance = System.Windows.Forms.Appearance.Normal
        Me.chkUDF.TabStop = True
        Me.chkUDF.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.chkUDF.Visible = True
        Me.chkUDF.Name = "chkUDF"
        '
        'chkJOLIET
        '
        Me.chkJOLIET.Text = "JOLIET"
        Me.chkJOLIET.Size = New System.Drawing.Size(105, 17)
        Me.chkJOLIET.Location = New System.Drawing.Point(360, 384)
        Me.chkJOLIET.TabIndex = 11
        Me.chkJOLIET.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJOLIET.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkJOLIET.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.chkJOLIET.BackColor = System.Drawing.SystemColors.Control
        Me.chkJOLIET.CausesValidation = True
        Me.chkJOLIET.Enabled = True
        Me.chkJOLIET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkJOLIET.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkJOLIET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkJOLIET.Appearance = System.Windows.Forms.Appearance.Normal
        Me.chkJOLIET.TabStop = True
        Me.chkJOLIET.Visible = True
        Me.chkJOLIET.Name = "chkJOLIET"
        '
        'cmdRemoveItem
        '
        Me.cmdRemoveItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRemoveItem.Text = "Remove Item"
        Me.cmdRemoveItem.Size = New System.Drawing.Size(105, 25)
        Me.cmdRemoveItem.Location = New System.Drawing.Point(184, 256)
        Me.cmdRemoveItem.TabIndex = 9
        Me.cmdRemoveItem.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveItem.CausesValidation = True
        Me.cmdRemoveItem.Enabled = True
        Me.cmdRemoveItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveItem.TabStop = True
        Me.cmdRemoveItem.Name = "cmdRemoveItem"
        '
        'cmdAddTree
        '
        Me.cmdAddTree.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAddTree.Text = "Add Tree"
        Me.cmdAddTree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdAddTree.Size = New System.Drawing.Size(81, 25)
        Me.cmdAddTree.Location = New System.Drawing.Point(96, 256)
        Me.cmdAddTree.TabIndex = 8
        Me.cmdAddTree.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddTree.CausesValidation = True
        Me.cmdAddTree.Enabled = True
        Me.cmdAddTree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddTree.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddTree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddTree.TabStop = True
        Me.cmdAddTree.Name = "cmdAddTree"
        '
        'cmdAddFile
        '
        Me.cmdAddFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAddFile.Text = "Add File"
        Me.cmdAddFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdAddFile.Size = New System.Drawing.Size(81, 25)
        Me.cmdAddFile.Location = New System.Drawing.Point(8, 256)
        Me.cmdAddFile.TabIndex = 7
        Me.cmdAddFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddFile.CausesValidation = True
        Me.cmdAddFile.Enabled = True
        Me.cmdAddFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddFile.TabStop = True
        Me.cmdAddFile.Name = "cmdAddFile"
        '
        'List1
        '
        Me.List1.Size = New System.Drawing.Size(625, 176)
        Me.List1.Location = New System.Drawing.Point(8, 80)
        Me.List1.TabIndex = 6
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.CausesValidation = True
        Me.List1.Enabled = True
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = True
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Sorted = False
        Me.List1.TabStop = True
        Me.List1.Visible = True
        Me.List1.MultiColumn = False
        Me.List1.Name = "List1"
        '
        'Text1
        '
        Me.Text1.AutoSize = False
        Me.Text1.Size = New System.Drawing.Size(337, 201)
        Me.Text1.Location = New System.Drawing.Point(8, 304)
        Me.Text1.Multiline = True
        Me.Text1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Text1.WordWrap = False
        Me.Text1.TabIndex = 5
        Me.Text1.AcceptsReturn = True
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.CausesValidation = True
        Me.Text1.Enabled = True
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.HideSelection = True
        Me.Text1.ReadOnly = False
        Me.Text1.MaxLength = 0
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.TabStop = True
        Me.Text1.Visible = True
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Text1.Name = "Text1"
        '
        'cboDrivers
        '
        Me.cboDrivers.Size = New System.Drawing.Size(273, 21)
        Me.cboDrivers.Location = New System.Drawing.Point(360, 320)
        Me.cboDrivers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDrivers.TabIndex = 4
        Me.cboDrivers.BackColor = System.Drawing.SystemColors.Window
        Me.cboDrivers.CausesValidation = True
        Me.cboDrivers.Enabled = True
        Me.cboDrivers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDrivers.IntegralHeight = True
        Me.cboDrivers.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDrivers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDrivers.Sorted = False
        Me.cboDrivers.TabStop = True
        Me.cboDrivers.Visible = True
        Me.cboDrivers.Name = "cboDrivers"
        '
        'cmdOpen
        '
        Me.cmdOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOpen.Text = "Open"
        Me.cmdOpen.Size = New System.Drawing.Size(49, 25)
        Me.cmdOpen.Location = New System.Drawing.Point(536, 344)
        Me.cmdOpen.TabIndex = 3
        Me.cmdOpen.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpen.CausesValidation = True
        Me.cmdOpen.Enabled = True
        Me.cmdOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpen.TabStop = True
        Me.cmdOpen.Name = "cmdOpen"
        '
        'cmdClose
        '
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Size = New System.Drawing.Size(49, 25)
        Me.cmdClose.Location = New System.Drawing.Point(584, 344)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.CausesValidation = True
        Me.cmdClose.Enabled = True
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.TabStop = True
        Me.cmdClose.Name = "cmdClose"
        '
        'StatusBar1
        '
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar1.Size = New System.Drawing.Size(658, 19)
        Me.StatusBar1.Location = New System.Drawing.Point(0, 647)
        Me.StatusBar1.TabIndex = 1
        Me.StatusBar1.Name = "StatusBar1"
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(669, 19)
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.AutoSize = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Size = New System.Drawing.Size(633, 25)
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 552)
        Me.ProgressBar1.TabIndex = 0
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'Label6
        '
        Me.Label6.Text = "Image path:"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.Location = New System.Drawing.Point(16, 592)
        Me.Label6.TabIndex = 24
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Enabled = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.UseMnemonic = True
        Me.Label6.Visible = True
        Me.Label6.AutoSize = True
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.Text = "Files and Directory:"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.Location = New System.Drawing.Point(8, 64)
        Me.Label5.TabIndex = 20
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Enabled = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.UseMnemonic = True
        Me.Label5.Visible = True
        Me.Label5.AutoSize = True
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.Text = "Log:"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.Location = New System.Drawing.Point(8, 288)
        Me.Label4.TabIndex = 19
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Enabled = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.UseMnemonic = True
        Me.Label4.Visible = True
        Me.Label4.AutoSize = True
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.Text = "Volume Name:"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.Location = New System.Drawing.Point(360, 464)
        Me.Label3.TabIndex = 16
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Enabled = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.UseMnemonic = True
        Me.Label3.Visible = True
        Me.Label3.AutoSize = True
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        Me.Label2.Text = "File Sytem:"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.Location = New System.Drawing.Point(360, 360)
        Me.Label2.TabIndex = 14
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.Text = "Drives:"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.Location = New System.Drawing.Point(360, 304)
        Me.Label1.TabIndex = 10
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'frmMain
        '
        Me.Controls.Add(Picture1)
        Me.Controls.Add(cmdSelectImage)
        Me.Controls.Add(txtImagePath)
        Me.Controls.Add(cmdBurnImage)
        Me.Controls.Add(cBurner1)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdBurn)
        Me.Controls.Add(txtVolumeName)
        Me.Controls.Add(chkISO)
        Me.Controls.Add(chkUDF)
        Me.Controls.Add(chkJOLIET)
        Me.Controls.Add(cmdRemoveItem)
        Me.Controls.Add(cmdAddTree)
        Me.Controls.Add(cmdAddFile)
        Me.Controls.Add(List1)
        Me.Controls.Add(Text1)
        Me.Controls.Add(cboDrivers)
        Me.Controls.Add(cmdOpen)
        Me.Controls.Add(cmdClose)
        Me.Controls.Add(StatusBar1)
        Me.Controls.Add(ProgressBar1)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
        Me.Picture1.Controls.Add(lblTitle)
        Me.Picture1.Controls.Add(lblTitleName)
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1})
        CType(Me.cBurner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
