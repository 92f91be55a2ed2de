' Shows a folder path in a text box, with buttons to open that folder or choose another one
' through frmFoldSel. FolderChanged is raised only by SetFolder and by a confirmed choice in the
' dialog. Assigning Folder or calling SetPath changes the text without raising the event. Enabled
' also switches both buttons.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class ucFolder
	Inherits System.Windows.Forms.UserControl
	Public Event FolderChanged(ByVal Sender As Object, ByVal e As System.EventArgs)
	Public Overloads Property Enabled() As Boolean
		Get
			Enabled = MyBase.Enabled
		End Get
		Set(ByVal Value As Boolean)
			MyBase.Enabled = Value
			OpenFolderBtn.Enabled = Value
			ChangeBtn.Enabled = Value
		End Set
	End Property
	
	Public Property Folder() As String
		Get
			Folder = txtFolder.Text
		End Get
		Set(ByVal Value As String)
			txtFolder.Text = Value
		End Set
	End Property
	''' <summary>
	''' Drops one trailing backslash except from drive roots and "\\", so "D:\Work\" becomes
	''' "D:\Work" while "C:\" is kept unchanged.
	''' </summary>
	Public Sub SetPath(ByVal S As String)
		If S <> "" Then
			If UCase(S) Like "[A-Z]:\" = False Then
				If S <> "\\" Then
					If S.EndsWith("\") Then
						S = Mid(S, 1, S.Length - 1)
					End If
				End If
			End If
		End If
		Folder = S
	End Sub
	
	Public Sub SetFolder(ByVal S As String, ByVal ST As String)
		Dim T As String
		' The backslash is added only when needed, so S "C:\A" with ST "B" gives "C:\A\B". That
		' directory is created if it is missing, and FolderChanged is raised either way.
		T = S & IIf(S.EndsWith("\"), "", "\") & ST
        If Not My.Computer.FileSystem.DirectoryExists(T) Then
            My.Computer.FileSystem.CreateDirectory(T)
        End If
		Folder = T
		RaiseEvent FolderChanged(Me, Nothing)
	End Sub
	
	Private Sub ChangeBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChangeBtn.Click
		Dim F As frmFoldSel
		F = New frmFoldSel
		F.SetPath(Folder)
		F.ShowDialog()
		' The path is taken only when the dialog reports OK, and the dialog is disposed whether or
		' not it was accepted.
		If F.IsOK Then
			Folder = F.Path
			RaiseEvent FolderChanged(Me, Nothing)
		End If
		F.Dispose()
		F = Nothing
	End Sub
	
	Private Sub OpenFolderBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFolderBtn.Click
		' With no folder set, the button does nothing.
		If Folder <> "" Then
			Misc.OpenFile(Me.ParentForm, Folder)
		End If
	End Sub
End Class
