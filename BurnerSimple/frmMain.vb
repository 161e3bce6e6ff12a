' Windows form that lets the user pick files and folders, configure a burner control with file
' system types and a volume name, and burn them or a ready image to a chosen drive. On load, the
' drive combo is filled from the control's drive list, so each combo index is also the drive index
' passed to later calls. Burn requests disable the inputs. The control's events append lines to
' the Text1 log and move the progress bar. BurnerEnd and BurnerError switch the inputs back on. A
' disc burn must clear the file system, set the types and volume name, and add every list entry
' before BurnDisc is called.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Switches all user inputs together. The False branch leaves cmdCancel as it was, so each
	''' caller sets that button itself.
	''' </summary>
	Private Sub MakeControlsEnableDisable(ByRef bEnable As Boolean)
		If bEnable Then
			cmdAddFile.Enabled = True
			cmdAddTree.Enabled = True
			cmdRemoveItem.Enabled = True
			cmdOpen.Enabled = True
			cmdClose.Enabled = True
			chkJOLIET.Enabled = True
			chkISO.Enabled = True
			chkUDF.Enabled = True
			txtVolumeName.Enabled = True
			cmdBurn.Enabled = True
			txtImagePath.Enabled = True
			cmdSelectImage.Enabled = True
			cmdBurnImage.Enabled = True
			cmdCancel.Enabled = True
		Else
			cmdAddFile.Enabled = False
			cmdAddTree.Enabled = False
			cmdRemoveItem.Enabled = False
			cmdOpen.Enabled = False
			cmdClose.Enabled = False
			chkJOLIET.Enabled = False
			chkISO.Enabled = False
			chkUDF.Enabled = False
			txtVolumeName.Enabled = False
			cmdBurn.Enabled = False
			txtImagePath.Enabled = False
			cmdSelectImage.Enabled = False
			cmdBurnImage.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Errors are skipped by Resume Next. With Multiselect on, each chosen path becomes its own
	''' list entry, and the first entry is selected again even when the dialog is cancelled.
	''' </summary>
	Private Sub cmdAddFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddFile.Click
        On Error Resume Next
        With CommonDialog1Open
            .FileName = ""
            .Title = "Select File(s)..."
            .Multiselect = True
            .ShowReadOnly = False
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim sFile As String
                For Each sFile In .FileNames
                    List1.Items.Add(sFile)
                Next
            End If
            If List1.Items.Count > 0 Then
                List1.SetSelected(0, True)
            End If
        End With
	End Sub
	
	Private Sub cmdAddTree_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddTree.Click
		' Opens the folder form modally, so this handler waits until that form closes.
		frmAddDir.ShowDialog()
	End Sub
	
	Private Sub cmdBurn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBurn.Click
		' Clearing the previous file system and resetting all three types first means only the
		' currently checked boxes take effect; with none checked, all three stay False.
		cBurner1.FileSystemClear()
		cBurner1.FileSystemTypeISO = False
		cBurner1.FileSystemTypeJOLIET = False
		cBurner1.FileSystemTypeUDF = False
		
		If chkISO.CheckState = System.Windows.Forms.CheckState.Checked Then
			cBurner1.FileSystemTypeISO = True
		End If
		
		If chkJOLIET.CheckState = System.Windows.Forms.CheckState.Checked Then
			cBurner1.FileSystemTypeJOLIET = True
		End If
		
		If chkUDF.CheckState = System.Windows.Forms.CheckState.Checked Then
			cBurner1.FileSystemTypeUDF = True
		End If
		
		cBurner1.FileSystemVolumeName = txtVolumeName.Text
		Dim i As Integer
		' An entry ending in a backslash is added as a directory tree, for example "C:\Data\",
		' while "C:\Data\a.txt" is added as a single file.
		For i = 0 To List1.Items.Count - 1
			If Microsoft.VisualBasic.Right(VB6.GetItemString(List1, i), 1) = "\" Then
				cBurner1.FileSystemAddTree(VB6.GetItemString(List1, i))
			Else
				cBurner1.FileSystemAddFile(VB6.GetItemString(List1, i))
			End If
		Next 
		
		' Inputs stay disabled until BurnerEnd or BurnerError re-enables them. Cancel is switched
		' on explicitly because the disable call leaves it untouched.
		Call MakeControlsEnableDisable(False)
		cmdCancel.Enabled = True
		' The combo index is used directly as the drive index, matching the order in which
		' frmMain_Load filled the combo.
		cBurner1.BurnDisc(cboDrivers.SelectedIndex)
	End Sub
	
	''' <summary>
	''' Burns the file named in txtImagePath as-is, with no file system setup.
	''' </summary>
	Private Sub cmdBurnImage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBurnImage.Click
		Call MakeControlsEnableDisable(False)
		cmdCancel.Enabled = True
		cBurner1.BurnImage(txtImagePath.Text, cboDrivers.SelectedIndex)
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Acts only while a burn is running. Disabling the button stops a second cancel request,
		' and a note is added to the log.
		If cBurner1.IsBurning Then
			cBurner1.CancelBurn()
			cmdCancel.Enabled = False
			Text1.Text = Text1.Text & "Canceling operation.. please wait." & vbCrLf
		End If
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		cBurner1.DriveClose(cboDrivers.SelectedIndex)
	End Sub
	
	Private Sub cmdOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpen.Click
		cBurner1.DriveOpen(cboDrivers.SelectedIndex)
	End Sub
	
	Private Sub cmdRemoveItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveItem.Click
		' Removes the currently selected entry, then selects the first remaining one so the next
		' removal has a selection.
		If List1.Items.Count > 0 Then
			List1.Items.RemoveAt(List1.SelectedIndex)
			If List1.Items.Count > 0 Then
				List1.SetSelected(0, True)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Fills txtImagePath with one chosen path for cmdBurnImage to use. It reuses the dialog
	''' instance configured by cmdAddFile.
	''' </summary>
	Private Sub cmdSelectImage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectImage.Click
		On Error Resume Next
		With CommonDialog1Open
			.FileName = ""
			.Title = "Select File(s)..."
			.ShowReadOnly = False
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				txtImagePath.Text = (.FileName)
			End If
            If List1.Items.Count > 0 Then
                List1.SetSelected(0, True)
            End If
        End With
	End Sub
	
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        ' Init runs before any drive property is read.
        cBurner1.Init("Trial Mode.")

        ' Each drive appears as its letter, a dash and its name, at the position equal to its
        ' drive index.
        For i = 0 To cBurner1.DriveCounter - 1
            cboDrivers.Items.Add(cBurner1.DriveLetter(i) & " - " & _
            cBurner1.DriveName(i))
        Next

        ' Picks the first drive by default when any drive was found.
        If cboDrivers.Items.Count > 0 Then
            cboDrivers.SelectedIndex = 0
        End If
    End Sub
	Private Sub cBurner1_BurnerCanceled(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerCanceled
		Text1.Text = Text1.Text & "BurnerCanceled" & vbCrLf
	End Sub
	
	Private Sub cBurner1_BurnerCompleted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerCompleted
		Text1.Text = Text1.Text & "BurnerCompleted" & vbCrLf
	End Sub
	
	Private Sub cBurner1_BurnerDoneBurn(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerDoneBurn
		Text1.Text = Text1.Text & "BurnerDoneBurn" & vbCrLf
	End Sub
	
	''' <summary>
	''' Re-enables the inputs, including Cancel, after a run finishes.
	''' </summary>
	Private Sub cBurner1_BurnerEnd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerEnd
		Text1.Text = Text1.Text & "BurnerEnd" & vbCrLf
		Call MakeControlsEnableDisable(True)
	End Sub
	
	''' <summary>
	''' Logs the description followed by the numeric return code in brackets, for example
	''' "description (5)", then re-enables the inputs so the user can retry.
	''' </summary>
	Private Sub cBurner1_BurnerError(ByVal eventSender As System.Object, ByVal eventArgs As AxBurner_ActiveX.__cBurner_BurnerErrorEvent) Handles cBurner1.BurnerError
		Text1.Text = Text1.Text & eventArgs.sErrDescription & " (" & eventArgs.lErrReturn & ")" & vbCrLf
		Call MakeControlsEnableDisable(True)
	End Sub
	
	Private Sub cBurner1_BurnerFinalization(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerFinalization
		Text1.Text = Text1.Text & "BurnerFinalization" & vbCrLf
	End Sub
	
	Private Sub cBurner1_BurnerInitializing(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerInitializing
		Text1.Text = Text1.Text & "BurnerInitializing" & vbCrLf
	End Sub
	
	Private Sub cBurner1_BurnerStartBurning(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cBurner1.BurnerStartBurning
		' Once writing starts, Cancel is turned off too, so a cancel can only be requested between
		' the burn request and this event.
		Call MakeControlsEnableDisable(False)
		cmdCancel.Enabled = False
		Text1.Text = Text1.Text & "BurnerStartBurning" & vbCrLf
	End Sub
	
	Private Sub cBurner1_BurnerWriting(ByVal eventSender As System.Object, ByVal eventArgs As AxBurner_ActiveX.__cBurner_BurnerWritingEvent) Handles cBurner1.BurnerWriting
		' The percentage is assigned directly. Value must lie within the bar's Minimum and
		' Maximum, or the assignment throws.
		ProgressBar1.Value = eventArgs.lPercent
	End Sub
	
	Private Sub cBurner1_FileSystemAddFileEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxBurner_ActiveX.__cBurner_FileSystemAddFileEvent) Handles cBurner1.FileSystemAddFileEvent
		Text1.Text = Text1.Text & "Add File:" & eventArgs.sFile & vbCrLf
	End Sub
	
	Private Sub cBurner1_FileSystemAddImage(ByVal eventSender As System.Object, ByVal eventArgs As AxBurner_ActiveX.__cBurner_FileSystemAddImageEvent) Handles cBurner1.FileSystemAddImage
		Text1.Text = Text1.Text & "Add Image:" & eventArgs.sImage & vbCrLf
	End Sub
	
	Private Sub cBurner1_FileSystemAddTreeEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxBurner_ActiveX.__cBurner_FileSystemAddTreeEvent) Handles cBurner1.FileSystemAddTreeEvent
		Text1.Text = Text1.Text & "Add Tree:" & eventArgs.sTree & vbCrLf
	End Sub
	
	''' <summary>
	''' Writes two log lines: the count of files and then the count of directories to be burned.
	''' </summary>
	Private Sub cBurner1_FileSystemInfo(ByVal eventSender As System.Object, ByVal eventArgs As AxBurner_ActiveX.__cBurner_FileSystemInfoEvent) Handles cBurner1.FileSystemInfo
		Text1.Text = Text1.Text & eventArgs.lFilesToBurn & " files to burn." & vbCrLf
		Text1.Text = Text1.Text & eventArgs.lDirsToBurn & " dirs to burn." & vbCrLf
	End Sub
End Class
