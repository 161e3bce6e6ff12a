' Dialog that appends a typed folder path to the main form's list, ending it with a backslash,
' then selects the list's first entry; both buttons close it, and empty input adds nothing.
Option Strict Off
Option Explicit On
Friend Class frmAddDir
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        If txtPath.Text <> "" Then
            ' So "C:\Temp" becomes "C:\Temp\", while "C:\Temp\" stays unchanged.
            If Microsoft.VisualBasic.Right(txtPath.Text, 1) <> "\" Then
                txtPath.Text = txtPath.Text & "\"
            End If
            My.Forms.frmMain.List1.Items.Add(txtPath.Text)
            If My.Forms.frmMain.List1.Items.Count > 0 Then My.Forms.frmMain.List1.SetSelected(0, True)
        End If
		Me.Close()
	End Sub
	
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		  Me.Close()
	End Sub
End Class
