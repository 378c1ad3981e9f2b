<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmBrowserContainer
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
	Public WithEvents txtCompoundID As System.Windows.Forms.TextBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents _sbMain_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents sbMain As System.Windows.Forms.StatusStrip
	Public WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCompoundID = New System.Windows.Forms.TextBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.sbMain = New System.Windows.Forms.StatusStrip()
        Me._sbMain_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.sbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCompoundID
        '
        Me.txtCompoundID.AcceptsReturn = True
        Me.txtCompoundID.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompoundID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompoundID.Enabled = False
        Me.txtCompoundID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompoundID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompoundID.Location = New System.Drawing.Point(720, 598)
        Me.txtCompoundID.MaxLength = 0
        Me.txtCompoundID.Name = "txtCompoundID"
        Me.txtCompoundID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompoundID.Size = New System.Drawing.Size(33, 20)
        Me.txtCompoundID.TabIndex = 3
        Me.txtCompoundID.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Enabled = False
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(697, 617)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Submit"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'sbMain
        '
        Me.sbMain.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._sbMain_Panel1})
        Me.sbMain.Location = New System.Drawing.Point(0, 657)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Size = New System.Drawing.Size(912, 25)
        Me.sbMain.SizingGrip = False
        Me.sbMain.TabIndex = 1
        '
        '_sbMain_Panel1
        '
        Me._sbMain_Panel1.AutoSize = False
        Me._sbMain_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._sbMain_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._sbMain_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._sbMain_Panel1.Name = "_sbMain_Panel1"
        Me._sbMain_Panel1.Size = New System.Drawing.Size(96, 25)
        Me._sbMain_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Top
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(912, 596)
        Me.WebBrowser1.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(797, 617)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(90, 30)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'frmBrowserContainer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(912, 682)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtCompoundID)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(4, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBrowserContainer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sbMain.ResumeLayout(False)
        Me.sbMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents cmdCancel As System.Windows.Forms.Button
#End Region 
End Class
