Option Strict Off
Option Explicit On
Module Misc
	' Opens a file or folder in Windows Explorer; where Explorer can't be started, the error shows over F.
	Public Sub OpenFile(ByVal F As System.Windows.Forms.Form, ByVal S As String)
		Try
			Process.Start("explorer.exe", """" & S & """")
		Catch ex As Exception
			System.Windows.Forms.MessageBox.Show(F, ex.Message)
		End Try
	End Sub
End Module
