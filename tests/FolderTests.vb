' Run under Xvfb with MONO_IOMAP=all, one test at a time: the dialogs are really shown.
Public Class FolderTests
	Implements IDisposable
	''' <summary>
	''' The random folder between the temp folder and "top" gives each test a fresh tree that
	''' Dispose can delete whole.
	''' </summary>
	Private ReadOnly Root As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "top")).FullName
	''' <summary>
	''' Only changes after Host's own SetPath are counted, because the handler is attached after
	''' that call.
	''' </summary>
	Private Changes As Integer

	Public Sub Dispose() Implements IDisposable.Dispose
		Directory.Delete(Path.GetDirectoryName(Root), True)
	End Sub

	' A ucFolder on a shown form, as a host program has it.
	Private Function Host(ByVal S As String) As ucFolder
		Dim F As New Form
		Dim U As New ucFolder
		F.Controls.Add(U)
		F.Show()
		U.SetPath(S)
		AddHandler U.FolderChanged, Sub() Changes += 1
		Return U
	End Function

	' Runs each action in turn on the next modal dialog that opens, a message box too.
	Private Shared Sub OnDialogs(ByVal ParamArray Acts() As Action(Of Object))
		' The actions are used in order, one for each new modal form that appears.
		Dim Q As New Queue(Of Action(Of Object))(Acts)
		Dim Seen As New List(Of Form)
		' Polls every 50 ms because a modal dialog blocks the test until it closes.
		Dim T As New Timer With {.Interval = 50}
		AddHandler T.Tick, Sub()
			For Each F As Form In Application.OpenForms
				' Seen keeps a dialog that is still open from being given a second action on a
				' later tick.
				If F.Modal AndAlso F.Visible AndAlso Not Seen.Contains(F) Then
					Seen.Add(F)
					Dim A As Action(Of Object) = Q.Dequeue()
					If Q.Count = 0 Then T.Stop()
					' BeginInvoke runs the action from the dialog's own message loop once the tick
					' has returned, and an action that opens a further modal dialog is then served
					' by a later tick.
					F.BeginInvoke(A, F)
					Exit For
				End If
			Next
		End Sub
		T.Start()
	End Sub

	' Raises a control's event as the user's mouse or keyboard would, e.g. "OnDoubleClick".
	Private Shared Sub Raise(ByVal C As Control, ByVal Name As String, ByVal E As EventArgs)
		' The On* methods are protected, so they are found by reflection with NonPublic and
		' Instance flags.
		C.GetType().GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {E})
	End Sub

	Private Shared Sub Open(ByVal D As frmFoldSel, ByVal S As String)
		' Selecting the name and double-clicking opens it in the dialog, the same as a user would.
		D.Dir1.SelectedItem = S
		Raise(D.Dir1, "OnDoubleClick", EventArgs.Empty)
	End Sub

	<Fact> Public Sub SetPathShowsFolderWithoutOneTrailingBackslash()
		Dim U As New ucFolder
		U.SetPath("D:\Data\")
		Assert.Equal("D:\Data", U.Folder)
		U.SetPath("c:\")
		Assert.Equal("c:\", U.Folder)
		U.SetPath("\\")
		Assert.Equal("\\", U.Folder)
	End Sub

	<Fact> Public Sub SetFolderCreatesAndSelectsSubfolderAndRaisesFolderChanged()
		Dim U As ucFolder = Host("")
		U.SetFolder(Root, "Logs")
		Assert.True(Directory.Exists(Path.Combine(Root, "Logs")))
		U.SetFolder(Root & "\", "Logs")
		Assert.Equal(Root & "\Logs", U.Folder)
		Assert.Equal(2, Changes)
	End Sub

	<Fact> Public Sub EnabledSetsBothButtons()
		Dim U As ucFolder = Host(Root)
		U.Enabled = False
		Assert.False(U.OpenFolderBtn.Enabled Or U.ChangeBtn.Enabled)
		U.Enabled = True
		Assert.True(U.OpenFolderBtn.Enabled And U.ChangeBtn.Enabled)
	End Sub

	<Fact> Public Sub ChangeOpensDialogAtFolderAndOkTakesTheOpenedSubfolder()
		Directory.CreateDirectory(Path.Combine(Root, "sub"))
		' Host gets a trailing backslash, yet At is expected to be Root without one.
		Dim U As ucFolder = Host(Root & "\")
		Dim At As String = Nothing
		OnDialogs(Sub(D)
			At = D.Label1.Text
			Open(D, "sub")
			D.OkBtn.PerformClick()
		End Sub)
		U.ChangeBtn.PerformClick()
		Assert.Equal(Root, At)
		Assert.Equal(Path.Combine(Root, "sub"), U.Folder)
		Assert.Equal(1, Changes)
	End Sub

	<Fact> Public Sub CancelKeepsFolder()
		Directory.CreateDirectory(Path.Combine(Root, "sub"))
		Dim U As ucFolder = Host(Root)
		OnDialogs(Sub(D)
			Open(D, "sub")
			D.CancelBtn.PerformClick()
		End Sub)
		U.ChangeBtn.PerformClick()
		Assert.Equal(Root, U.Folder)
		Assert.Equal(0, Changes)
	End Sub

	<Fact> Public Sub FolderDialogStartsAtCurrentDirectoryForNoFolderGoesUpAndChangesDrive()
		Dim F As New frmFoldSel
		Dim Up As String = Nothing
		' No such folder exists, so the dialog falls back to the current directory.
		F.SetPath(Root & "\none")
		Assert.Equal(CurDir(), F.Path)
		F.SetPath(Root)
		OnDialogs(Sub(D)
			Open(D, "..")
			Up = D.Path
			D.Drive1.SelectedItem = Path.GetPathRoot(Root)
			Raise(D.Drive1, "OnSelectionChangeCommitted", EventArgs.Empty)
			D.OkBtn.PerformClick()
		End Sub)
		' Load runs here, and it fills Drive1, which the action needs before it picks a drive.
		F.ShowDialog()
		Assert.Equal(Path.GetDirectoryName(Root), Up)
		Assert.Equal(Path.GetPathRoot(Root), F.Path)
		Assert.True(F.IsOK)
	End Sub

	<Fact> Public Sub NewFolderIsCreatedInTheOpenedFolderAndOpened()
		Dim U As ucFolder = Host(Root)
		Dim Given As String = Nothing
		OnDialogs(Sub(D)
			' PerformClick blocks until the nested new-folder dialog closes, and the second action
			' handles that dialog.
			D.NewBtn.PerformClick()
			D.OkBtn.PerformClick()
		End Sub, Sub(N)
			Given = N.Path
			N.Text1.Text = "made"
			N.OkBtn.PerformClick()
		End Sub)
		U.ChangeBtn.PerformClick()
		Assert.Equal(Root, Given)
		Assert.True(Directory.Exists(Path.Combine(Root, "made")))
		Assert.Equal(Path.Combine(Root, "made"), U.Folder)
	End Sub

	<Fact> Public Sub NewFolderNameRefusesEmptyAndExistingNamesAndSwallowsForbiddenCharacters()
		Directory.CreateDirectory(Path.Combine(Root, "sub"))
		Dim N As New frmFoldSelNew With {.Path = Root}
		Dim Boxes As New List(Of String)
		Dim Key As New KeyPressEventArgs("*"c)
		Dim Box As Action(Of Object) = Sub(B)
			Boxes.Add(B.Text)
			B.Close()
		End Sub
		OnDialogs(Sub(D)
			' With the name still empty this OK raises the first message box; the "sub" that
			' follows already exists and raises the second; each box is closed by a Box action.
			D.OkBtn.PerformClick()
			D.Text1.Text = "sub"
			D.OkBtn.PerformClick()
			Raise(D.Text1, "OnKeyPress", Key)
			D.CancelBtn.PerformClick()
		End Sub, Box, Box)
		N.ShowDialog()
		Assert.Equal(2, Boxes.Count)
		Assert.Equal("   Invalid Value", Boxes(1))
		' The "*" keypress is marked handled, so it never reaches the text box.
		Assert.True(Key.Handled)
		Assert.False(N.IsOK)
	End Sub

	<Fact> Public Sub OpenStartsExplorerWithTheFolderOrShowsWhyNot()
		Dim Bin As String = Directory.CreateDirectory(Path.Combine(Root, "bin")).FullName
		Dim Saved As String = Environment.GetEnvironmentVariable("PATH")
		Dim Boxes As Integer
		' This script stands in for explorer.exe, earlier on PATH, and appends its first argument
		' to "opened", so each launch leaves one line.
		File.WriteAllText(Path.Combine(Bin, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$1"" >> " & Root & "/opened" & vbLf)
		Process.Start("chmod", "+x " & Bin & "/explorer.exe").WaitForExit()
		Dim U As ucFolder = Host("")
		Try
			Environment.SetEnvironmentVariable("PATH", Bin & ":" & Saved)
			U.OpenFolderBtn.PerformClick()
			U.SetPath(Root)
			U.OpenFolderBtn.PerformClick()
			' Waits up to 50 × 100 ms = 5 s for the script to write, because Process.Start does
			' not wait for it.
			For I As Integer = 1 To 50
				If File.Exists(Path.Combine(Root, "opened")) Then Exit For
				Threading.Thread.Sleep(100)
			Next
			' Expects exactly one line, naming Root, with the quotes added around the argument
			' removed by argument parsing.
			Assert.Equal(Root & vbLf, File.ReadAllText(Path.Combine(Root, "opened")))
			' No explorer.exe lies on this PATH, so starting it fails, and exactly one message box
			' is expected.
			Environment.SetEnvironmentVariable("PATH", Root)
			OnDialogs(Sub(B)
				Boxes += 1
				B.Close()
			End Sub)
			U.OpenFolderBtn.PerformClick()
			Assert.Equal(1, Boxes)
		Finally
			' PATH is restored even when an assertion fails, so later tests run with the normal
			' PATH.
			Environment.SetEnvironmentVariable("PATH", Saved)
		End Try
	End Sub
End Class
