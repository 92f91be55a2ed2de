<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoldSel
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents CancelBtn As System.Windows.Forms.Button
	Public WithEvents OkBtn As System.Windows.Forms.Button
	Public WithEvents NewBtn As System.Windows.Forms.Button
	Public WithEvents Dir1 As System.Windows.Forms.ListBox
	Public WithEvents Drive1 As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.CancelBtn = New System.Windows.Forms.Button
Me.OkBtn = New System.Windows.Forms.Button
Me.NewBtn = New System.Windows.Forms.Button
Me.Dir1 = New System.Windows.Forms.ListBox
Me.Drive1 = New System.Windows.Forms.ComboBox
Me.Label1 = New System.Windows.Forms.Label
Me.SuspendLayout()
Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.CancelBtn.Location = New System.Drawing.Point(232, 64)
Me.CancelBtn.Name = "CancelBtn"
Me.CancelBtn.Size = New System.Drawing.Size(73, 25)
Me.CancelBtn.TabIndex = 4
Me.CancelBtn.Text = "Cancel"
Me.OkBtn.Location = New System.Drawing.Point(232, 32)
Me.OkBtn.Name = "OkBtn"
Me.OkBtn.Size = New System.Drawing.Size(73, 25)
Me.OkBtn.TabIndex = 3
Me.OkBtn.Text = "Ok"
Me.NewBtn.Location = New System.Drawing.Point(232, 96)
Me.NewBtn.Name = "NewBtn"
Me.NewBtn.Size = New System.Drawing.Size(73, 25)
Me.NewBtn.TabIndex = 5
Me.NewBtn.Text = "New Folder"
Me.Dir1.Location = New System.Drawing.Point(8, 32)
Me.Dir1.Name = "Dir1"
Me.Dir1.Size = New System.Drawing.Size(217, 186)
Me.Dir1.Sorted = True
Me.Dir1.TabIndex = 1
Me.Drive1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.Drive1.Location = New System.Drawing.Point(8, 224)
Me.Drive1.Name = "Drive1"
Me.Drive1.Size = New System.Drawing.Size(217, 21)
Me.Drive1.TabIndex = 2
Me.Label1.AutoEllipsis = True
Me.Label1.Location = New System.Drawing.Point(8, 8)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(297, 19)
Me.Label1.TabIndex = 0
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.CancelButton = Me.CancelBtn
Me.ClientSize = New System.Drawing.Size(312, 253)
Me.Controls.Add(Me.CancelBtn)
Me.Controls.Add(Me.OkBtn)
Me.Controls.Add(Me.NewBtn)
Me.Controls.Add(Me.Dir1)
Me.Controls.Add(Me.Drive1)
Me.Controls.Add(Me.Label1)
Me.Name = "frmFoldSel"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "   Select Folder"
Me.ResumeLayout(False)

End Sub
#End Region
End Class
