' Prompts for the name of a new folder to be created under Path. The caller sets Path, shows the
' form, then reads IsOK and Folder after it closes. IsOK is reset on load and set only when OK
' accepts a name. OK accepts a name that is non-empty and not already a directory under Path.
' Keystrokes that are reserved in Windows file names are rejected as they are typed.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmFoldSelNew
	Inherits System.Windows.Forms.Form
	Public IsOK As Boolean
	Public Folder As String
	Public Path As String
	Private Sub CancelBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelBtn.Click
		Me.Close()
	End Sub
	
    Private Sub frmFoldSelNew_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        IsOK = False
    End Sub
	
	Private Sub OkBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OkBtn.Click
		If Text1.Text = "" Then
			MsgBox("Please Enter A Valid Folder Name")
			Text1.Focus()
			Exit Sub
		End If
		' A backslash is inserted only if Path lacks one, so Path "C:\Data" with "New" checks
		' "C:\Data\New"; Dir returns non-empty when that directory exists.
		If Dir(Path & IIf(Strings.Right(Path, 1) <> "\", "\", "") & Text1.Text, vbDirectory) <> "" Then
			MsgBox("Folder Already Exists", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "   " & "Invalid Value")
			Text1.Focus()
			Exit Sub
		End If
		Folder = Text1.Text
		IsOK = True
		Me.Close()
	End Sub
	
	
	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The search string holds the nine characters that Windows file names forbid.
		If InStr(1, "\/:*?""<>|", Chr(KeyAscii), CompareMethod.Text) > 0 Then
			KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		' Setting Handled with a zero character keeps the rejected key out of the text box.
		If (KeyAscii = 0) Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
