<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FORMAJUDA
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
	Public WithEvents CMDVOLTAR As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.CMDVOLTAR = New System.Windows.Forms.Button()
		Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.SuspendLayout()
		'
		'CMDVOLTAR
		'
		Me.CMDVOLTAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMDVOLTAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMDVOLTAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMDVOLTAR.Location = New System.Drawing.Point(240, 376)
		Me.CMDVOLTAR.Name = "CMDVOLTAR"
		Me.CMDVOLTAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMDVOLTAR.Size = New System.Drawing.Size(56, 29)
		Me.CMDVOLTAR.TabIndex = 0
		Me.CMDVOLTAR.Text = "VOLTAR"
		Me.CMDVOLTAR.UseVisualStyleBackColor = False
		'
		'RichTextBox1
		'
		Me.RichTextBox1.Location = New System.Drawing.Point(12, 12)
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.Size = New System.Drawing.Size(538, 358)
		Me.RichTextBox1.TabIndex = 1
		Me.RichTextBox1.Text = ""
		'
		'FORMAJUDA
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(562, 422)
		Me.Controls.Add(Me.RichTextBox1)
		Me.Controls.Add(Me.CMDVOLTAR)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FORMAJUDA"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
#End Region
End Class
