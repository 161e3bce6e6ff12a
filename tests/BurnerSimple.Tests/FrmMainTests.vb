Imports System.IO
Imports DiscUtils.Iso9660
Imports Burner_Simple
Imports Xunit

''' <summary>
''' Drives frmMain through its own buttons. Each test starts from the fresh form and the empty
''' DriveA and DriveB folders that FormTest sets up, then checks the Text1 log, the list, which
''' buttons are enabled and the disc.iso written into a drive folder. Modal dialogs are answered
''' from a timer while their click is still running. Burns go on after the click returns, so tests
''' pump messages until the log reaches BurnerEnd or cmdBurn is enabled again. Written discs are
''' read back with DiscUtils' CDReader.
''' </summary>
Public Class FrmMainTests
	Inherits FormTest

	''' <summary>
	''' Joins the lines with CRLF and ends with one more, so Log("a", "b") gives "a" CRLF "b" CRLF,
	''' the shape every Text1 line takes.
	''' </summary>
	Private Function Log(ParamArray lines() As String) As String
		Return String.Join(vbCrLf, lines) & vbCrLf
	End Function

	Private Sub BurnAndWait(ByVal button As System.Windows.Forms.Button)
		button.PerformClick()
		' Either condition ends the wait, so if cmdBurn was never disabled this returns on the
		' first check. Pump stops after 20 seconds, so a hung burn fails at the next assertion
		' instead of blocking the run.
		Pump(Function() Main.Text1.Text.Contains("BurnerEnd") OrElse Main.cmdBurn.Enabled)
	End Sub

	<Fact>
	Public Sub StartListsEachRecorderAndSelectsTheFirst()
		' Each item is the folder's name, " - ", then its full path, in the order BURNER_DRIVES
		' lists them.
		Assert.Equal({"DriveA - " & Path.Combine(Root, "DriveA"), "DriveB - " & Path.Combine(Root, "DriveB")}, Main.cboDrivers.Items.Cast(Of String)())
		Assert.Equal(0, Main.cboDrivers.SelectedIndex)
	End Sub

	<Fact>
	Public Sub AddFilePutsTheChosenFilesInTheList()
		Dim a As String = MakeFile("a.txt", "a")
		Dim b As String = MakeFile("b.txt", "b")
		' Both paths are quoted and separated by a space, the form a file dialog's name box takes
		' for several files.
		Answer(Main.cmdAddFile, Sub(dialog) ChooseFiles(dialog, """" & a & """ """ & b & """"))
		Assert.Equal({a, b}, Main.List1.Items.Cast(Of String)())
		Assert.Equal(0, Main.List1.SelectedIndex)
	End Sub

	<Fact>
	Public Sub AddTreeEndsThePathWithABackslashAndAddsNothingElse()
		Dim tree As frmAddDir = Nothing
		' The dialog is kept so the later answers can set fields and click buttons on this same
		' instance.
		Answer(Main.cmdAddTree, Sub(dialog)
			tree = DirectCast(dialog, frmAddDir)
			tree.txtPath.Text = Root
			tree.cmdAdd.PerformClick()
		End Sub)
		' The chosen folder gains a trailing backslash, so Root becomes Root & "\", and nothing
		' else is listed.
		Assert.Equal({Root & "\"}, Main.List1.Items.Cast(Of String)())
		Assert.Equal(0, Main.List1.SelectedIndex)
		Assert.False(tree.Visible)

		' An empty path with Add, and another path with Command1, must both leave the list
		' unchanged and the form hidden.
		Answer(Main.cmdAddTree, Sub(dialog)
			tree.txtPath.Text = ""
			tree.cmdAdd.PerformClick()
		End Sub)
		Answer(Main.cmdAddTree, Sub(dialog)
			tree.txtPath.Text = "/elsewhere"
			tree.Command1.PerformClick()
		End Sub)
		Assert.Equal({Root & "\"}, Main.List1.Items.Cast(Of String)())
		Assert.False(tree.Visible)
	End Sub

	<Fact>
	Public Sub RemoveItemRemovesTheSelectedEntry()
		Main.List1.Items.AddRange({"first", "second"})
		Main.List1.SelectedIndex = 1
		Main.cmdRemoveItem.PerformClick()
		Assert.Equal({"first"}, Main.List1.Items.Cast(Of String)())
		' After removing the selected entry, selection moves to index 0.
		Assert.Equal(0, Main.List1.SelectedIndex)
	End Sub

	<Fact>
	Public Sub BurnWritesFilesAndTreeUnderTheVolumeName()
		Dim a As String = MakeFile("a.txt", "first file")
		Dim b As String = MakeFile("b.txt", "second file")
		MakeFile("tree/c.txt", "in the tree")
		MakeFile("tree/sub/d.txt", "deeper")
		Main.List1.Items.AddRange({a, b, Path.Combine(Root, "tree") & "\"})
		Main.txtVolumeName.Text = "BACKUP"

		Main.cmdBurn.PerformClick()
		' These hold straight after the click, before any pumping, so the form is locked before
		' the posted burn steps run.
		Assert.False(Main.cmdBurn.Enabled)
		Assert.False(Main.cmdAddFile.Enabled)
		Assert.True(Main.cmdCancel.Enabled)
		Pump(Function() Main.Text1.Text.Contains("BurnerEnd"))

		' Four files are a, b, c and d; two dirs are tree and tree\sub.
		Assert.Equal(Log("Add File:" & a, "Add File:" & b, "Add Tree:" & Path.Combine(Root, "tree") & "\",
			"4 files to burn.", "2 dirs to burn.", "BurnerInitializing", "BurnerStartBurning",
			"BurnerFinalization", "BurnerDoneBurn", "BurnerCompleted", "BurnerEnd"), Main.Text1.Text)
		Assert.Equal(100, Main.ProgressBar1.Value)
		Assert.True(Main.cmdBurn.Enabled)
		Assert.True(Main.cmdAddFile.Enabled)
		Using iso As FileStream = File.OpenRead(Disc("DriveA")), reader As New CDReader(iso, True)
			Assert.Equal("BACKUP", reader.VolumeLabel)
			' Only the two loose files sit at the disc's root, with the ";1" version suffix ISO
			' 9660 adds to file names.
			Assert.Equal({"\a.txt;1", "\b.txt;1"}, reader.GetFiles("\").OrderBy(Function(f) f))
			Assert.Equal("deeper", New StreamReader(reader.OpenFile("tree\sub\d.txt", FileMode.Open)).ReadToEnd())
			Assert.Equal("in the tree", New StreamReader(reader.OpenFile("tree\c.txt", FileMode.Open)).ReadToEnd())
		End Using
	End Sub

	<Fact>
	Public Sub SelectImagePutsTheChosenFileInTheImagePath()
		Dim image As String = MakeFile("image.iso", "image")
		Answer(Main.cmdSelectImage, Sub(dialog) ChooseFiles(dialog, image))
		Assert.Equal(image, Main.txtImagePath.Text)
	End Sub

	<Fact>
	Public Sub BurnImageCopiesTheImageOntoTheDisc()
		Dim image As String = Path.Combine(Root, "image.iso")
		' An upper bound of 300000 gives 300001 bytes; the fixed seed keeps the content the same
		' on every run.
		Dim bytes(300000) As Byte
		Call New Random(7).NextBytes(bytes)
		File.WriteAllBytes(image, bytes)
		Main.txtImagePath.Text = image
		Main.cboDrivers.SelectedIndex = 1

		BurnAndWait(Main.cmdBurnImage)

		Assert.Equal(Log("Add Image:" & image, "BurnerStartBurning", "BurnerFinalization",
			"BurnerDoneBurn", "BurnerCompleted", "BurnerEnd"), Main.Text1.Text)
		Assert.Equal(bytes, File.ReadAllBytes(Disc("DriveB")))
		Assert.False(File.Exists(Disc("DriveA")))
	End Sub

	<Fact>
	Public Sub CancelStopsTheBurnBeforeTheDiscIsWritten()
		' Cancel is clicked from a timer tick, as a person clicks it, while the burn runs: the tick
		' is due from FileSystemInfo on, and it is handled only where the form's queue runs empty.
		For i As Integer = 1 To 200
			' Two hundred files in ten folders give the burn enough steps for the cancel tick to
			' land before burning starts.
			MakeFile("tree/" & (i Mod 10) & "/" & i & ".txt", "x")
		Next
		Main.List1.Items.Add(Path.Combine(Root, "tree") & "\")
		Dim timer As New System.Windows.Forms.Timer With {.Interval = 1}
		Dim cancelStaysEnabled As Boolean = True
		AddHandler timer.Tick, Sub()
			timer.Stop()
			Main.cmdCancel.PerformClick()
			' Read right after the click, to show that Cancel disables itself.
			cancelStaysEnabled = Main.cmdCancel.Enabled
		End Sub
		AddHandler Main.cBurner1.FileSystemInfo, Sub() timer.Start()
		BurnAndWait(Main.cmdBurn)
		timer.Dispose()

		Assert.False(cancelStaysEnabled)
		Assert.DoesNotContain("BurnerStartBurning", Main.Text1.Text)
		Assert.EndsWith(Log("Canceling operation.. please wait.", "BurnerCanceled", "BurnerEnd"), Main.Text1.Text)
		Assert.False(File.Exists(Disc("DriveA")))
		Assert.True(Main.cmdBurn.Enabled)
	End Sub

	<Fact>
	Public Sub OpenTrayRefusesTheBurnUntilClosed()
		Main.List1.Items.Add(MakeFile("a.txt", "a"))
		Main.cmdOpen.PerformClick()
		Main.cmdBurn.PerformClick()
		' The refusal is logged at once, within the click, and the form stays unlocked.
		Assert.EndsWith("The tray of DriveA is open. (3)" & vbCrLf, Main.Text1.Text)
		Assert.True(Main.cmdBurn.Enabled)
		Assert.False(File.Exists(Disc("DriveA")))

		Main.cmdClose.PerformClick()
		BurnAndWait(Main.cmdBurn)
		Assert.EndsWith("BurnerEnd" & vbCrLf, Main.Text1.Text)
		Assert.True(File.Exists(Disc("DriveA")))
	End Sub

	<Fact>
	Public Sub BurnerErrorReachesTheLogWithItsCodeAndUnlocksTheForm()
		' An error that comes in a later step, after the burn has locked the form.
		Main.List1.Items.Add(MakeFile("a.txt", "a"))
		' One character more than the 32 an ISO 9660 volume identifier holds, so the burn fails
		' after initializing.
		Main.txtVolumeName.Text = New String("V"c, 33)
		BurnAndWait(Main.cmdBurn)
		Assert.Contains("BurnerInitializing" & vbCrLf, Main.Text1.Text)
		Assert.EndsWith(" (" & New ArgumentException().HResult & ")" & vbCrLf, Main.Text1.Text)
		Assert.True(Main.cmdBurn.Enabled)
		Assert.True(Main.cmdCancel.Enabled)
		Assert.False(File.Exists(Disc("DriveA")))

		' An image that isn't there.
		Main.Text1.Text = ""
		Main.txtImagePath.Text = Path.Combine(Root, "missing.iso")
		BurnAndWait(Main.cmdBurnImage)
		' The log has no BurnerEnd here, since the missing file is reported before any burner step
		' is logged.
		Assert.Equal(Log("Add Image:" & Main.txtImagePath.Text, "Image not found: " & Main.txtImagePath.Text & " (6)"), Main.Text1.Text)
		Assert.True(Main.cmdBurnImage.Enabled)
	End Sub
End Class
