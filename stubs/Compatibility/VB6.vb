' Stand-in for the VB6 compatibility library, which can't be had here: only the one member that
' frmMain calls, VB6.GetItemString.
Public Module VB6
	''' <summary>
	''' The text of the list's item at that index.
	''' </summary>
	Public Function GetItemString(ByVal LB As System.Windows.Forms.ListBox, ByVal ItemIndex As Integer) As String
		Return LB.GetItemText(LB.Items(ItemIndex))
	End Function
End Module
