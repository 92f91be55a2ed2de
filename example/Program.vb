' Puts a ucFolder on a form at the folder given on the command line (the current directory when none is given).
Module Program
	Sub Main(ByVal Args() As String)
		Dim F As New Form With {.Width = 720, .Height = 80}
		Dim U As New ucFolder With {.Dock = DockStyle.Top}
		U.SetPath(If(Args.Length > 0, Args(0), CurDir()))
		AddHandler U.FolderChanged, Sub() F.Text = U.Folder
		F.Controls.Add(U)
		Application.Run(F)
	End Sub
End Module
