Imports System.IO
Imports System.Windows.Forms
Imports Burner_Simple

''' <summary>
''' Each test gets two empty recorder folders, DriveA and DriveB, named in BURNER_DRIVES, and the
''' program's own main form, the My.Forms default instance, shown as the program shows it.
''' </summary>
Public MustInherit Class FormTest
	Implements IDisposable

	Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Friend ReadOnly Main As frmMain

	Protected Sub New()
		Directory.CreateDirectory(Path.Combine(Root, "DriveA"))
		Directory.CreateDirectory(Path.Combine(Root, "DriveB"))
		Environment.SetEnvironmentVariable("BURNER_DRIVES", Path.Combine(Root, "DriveA") & ";" & Path.Combine(Root, "DriveB"))
		Main = Burner_Simple.My.MyProject.Forms.frmMain
		Main.Show()
	End Sub

	Protected Function Disc(ByVal drive As String) As String
		Return Path.Combine(Root, drive, "disc.iso")
	End Function

	''' <summary>Writes a file under the test's folder and returns its full path.</summary>
	Protected Function MakeFile(ByVal name As String, ByVal text As String) As String
		Dim file As String = Path.Combine(Root, name)
		Directory.CreateDirectory(Path.GetDirectoryName(file))
		System.IO.File.WriteAllText(file, text)
		Return file
	End Function

	''' <summary>Pumps the form's messages, and so the control's posted steps, until done.</summary>
	Protected Sub Pump(ByVal done As Func(Of Boolean))
		Dim limit As Date = Now.AddSeconds(20)
		Do Until done() OrElse Now > limit
			Application.DoEvents()
			Threading.Thread.Sleep(5)
		Loop
	End Sub

	''' <summary>Clicks the button and answers the modal dialog that it opens.</summary>
	Protected Sub Answer(ByVal button As Button, ByVal answerDialog As Action(Of Form))
		Dim timer As New Timer With {.Interval = 200}
		AddHandler timer.Tick, Sub()
			timer.Stop()
			answerDialog(Application.OpenForms(Application.OpenForms.Count - 1))
		End Sub
		timer.Start()
		button.PerformClick()
		timer.Dispose()
	End Sub

	''' <summary>Answers a file dialog with the given names, as a person types them.</summary>
	Protected Shared Sub ChooseFiles(ByVal dialog As Form, ByVal names As String)
		dialog.Controls.OfType(Of ComboBox)().ElementAt(1).Text = names
		dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Main.Dispose()
		Burner_Simple.My.MyProject.Forms.frmAddDir = Nothing
		Directory.Delete(Root, True)
	End Sub
End Class
