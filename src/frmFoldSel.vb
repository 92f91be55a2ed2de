Option Strict Off
Option Explicit On
Friend Class frmFoldSel
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Read by the caller once the dialog has closed; Load sets it False, and only the OK button
	''' sets it True, so closing any other way leaves it False.
	''' </summary>
	Public IsOK As Boolean
	''' <summary>
	''' Holds the folder now listed, and once the dialog closes it is the chosen folder.
	''' </summary>
	Public Path As String
	' Opens the dialog at folder S, or at the current directory where S is no existing folder.
	Public Sub SetPath(ByVal S As String)
		If Not System.IO.Directory.Exists(S) Then S = CurDir()
		ShowDir(S)
	End Sub
	
	' Path is the current folder; ".." in the list goes up to its parent.
	Private Sub ShowDir(ByVal S As String)
		' GetFullPath turns a relative path or a path ending in "\.." into an absolute one, so
		' Combine(Path, "..") from a double-click lands on the parent itself.
		Path = System.IO.Path.GetFullPath(S)
		Label1.Text = Path
		Dir1.Items.Clear()
		' GetParent gives Nothing for a drive root, so ".." is only offered below a root.
		If System.IO.Directory.GetParent(Path) IsNot Nothing Then Dir1.Items.Add("..")
		For Each D As System.IO.DirectoryInfo In New System.IO.DirectoryInfo(Path).GetDirectories()
			Dir1.Items.Add(D.Name)
		Next
	End Sub
	
	Private Sub frmFoldSel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		IsOK = False
		' The drive list is filled here rather than in SetPath, so SetPath must run before the
		' form is shown for Path to pick the matching root.
		Drive1.Items.AddRange(System.IO.Directory.GetLogicalDrives())
		Drive1.SelectedItem = System.IO.Path.GetPathRoot(Path)
	End Sub
	
	Private Sub Drive1_SelectionChangeCommitted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectionChangeCommitted
		' Each item is a root string from GetLogicalDrives, so this lists that drive's top level.
		ShowDir(Drive1.SelectedItem)
	End Sub
	
	Private Sub Dir1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.DoubleClick
		If Dir1.SelectedItem IsNot Nothing Then ShowDir(System.IO.Path.Combine(Path, Dir1.SelectedItem))
	End Sub
	
	Private Sub NewBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NewBtn.Click
		Dim F As New frmFoldSelNew
		Dim T As String
		F.Path = Path
		F.ShowDialog()
		If F.IsOK Then
			' Adds a separator only where Path lacks one: "C:\Data" with "made" gives
			' "C:\Data\made", while "C:\" gives "C:\made".
			T = Path & IIf(Strings.Right(Path, 1) <> "\", "\", "") & F.Folder
			My.Computer.FileSystem.CreateDirectory(T)
			ShowDir(T)
		End If
		' ShowDialog leaves the form undisposed, so it is disposed here after its IsOK and Folder
		' have been read.
		F.Dispose()
	End Sub
	
	Private Sub OkBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OkBtn.Click
		IsOK = True
		Me.Close()
	End Sub
	
	Private Sub CancelBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelBtn.Click
		Me.Close()
	End Sub
End Class
