<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoldSelNew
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CancelBtn As System.Windows.Forms.Button
	Public WithEvents OkBtn As System.Windows.Forms.Button
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoldSelNew))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.CancelBtn = New System.Windows.Forms.Button
Me.OkBtn = New System.Windows.Forms.Button
Me.Text1 = New System.Windows.Forms.TextBox
Me.Label1 = New System.Windows.Forms.Label
Me.SuspendLayout()
Me.CancelBtn.BackColor = System.Drawing.SystemColors.Control
Me.CancelBtn.Cursor = System.Windows.Forms.Cursors.Default
Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.CancelBtn.ForeColor = System.Drawing.SystemColors.ControlText
Me.CancelBtn.Location = New System.Drawing.Point(232, 32)
Me.CancelBtn.Name = "CancelBtn"
Me.CancelBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CancelBtn.Size = New System.Drawing.Size(73, 25)
Me.CancelBtn.TabIndex = 3
Me.CancelBtn.Text = "Cancel"
Me.CancelBtn.UseVisualStyleBackColor = False
Me.OkBtn.BackColor = System.Drawing.SystemColors.Control
Me.OkBtn.Cursor = System.Windows.Forms.Cursors.Default
Me.OkBtn.ForeColor = System.Drawing.SystemColors.ControlText
Me.OkBtn.Location = New System.Drawing.Point(152, 32)
Me.OkBtn.Name = "OkBtn"
Me.OkBtn.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.OkBtn.Size = New System.Drawing.Size(73, 25)
Me.OkBtn.TabIndex = 2
Me.OkBtn.Text = "Ok"
Me.OkBtn.UseVisualStyleBackColor = False
Me.Text1.AcceptsReturn = True
Me.Text1.BackColor = System.Drawing.SystemColors.Window
Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Text1.Location = New System.Drawing.Point(48, 8)
Me.Text1.MaxLength = 0
Me.Text1.Name = "Text1"
Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text1.Size = New System.Drawing.Size(257, 20)
Me.Text1.TabIndex = 1
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(8, 8)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(43, 19)
Me.Label1.TabIndex = 0
Me.Label1.Text = "Name"
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.CancelButton = Me.CancelBtn
Me.ClientSize = New System.Drawing.Size(312, 63)
Me.Controls.Add(Me.CancelBtn)
Me.Controls.Add(Me.OkBtn)
Me.Controls.Add(Me.Text1)
Me.Controls.Add(Me.Label1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 23)
Me.Name = "frmFoldSelNew"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "   New Folder"
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region
End Class
