<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
	Public WithEvents txtCurrent As System.Windows.Forms.TextBox
	Public WithEvents cmbLicense As System.Windows.Forms.ComboBox
    Public WithEvents HelpButton_Renamed As System.Windows.Forms.Button
    Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
    Public WithEvents OKButton As System.Windows.Forms.Button
    Public WithEvents lblCurrent As System.Windows.Forms.Label
    Public WithEvents lblLicense As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtCurrent = New System.Windows.Forms.TextBox
        Me.cmbLicense = New System.Windows.Forms.ComboBox
        Me.HelpButton_Renamed = New System.Windows.Forms.Button
        Me.CancelButton_Renamed = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.lblCurrent = New System.Windows.Forms.Label
        Me.lblLicense = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Line1 = New System.Windows.Forms.Label
        Me.Line2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'frmMain
        '
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "set in code"
        Me.ClientSize = New System.Drawing.Size(517, 357)
        Me.Location = New System.Drawing.Point(2, 18)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmMain"
        '
        'txtCurrent
        '
        Me.txtCurrent.AutoSize = False
        Me.txtCurrent.Size = New System.Drawing.Size(267, 21)
        Me.txtCurrent.Location = New System.Drawing.Point(245, 139)
        Me.txtCurrent.TabIndex = 3
        Me.txtCurrent.Text = "Text1"
        Me.txtCurrent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrent.AcceptsReturn = True
        Me.txtCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtCurrent.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurrent.CausesValidation = True
        Me.txtCurrent.Enabled = True
        Me.txtCurrent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurrent.HideSelection = True
        Me.txtCurrent.ReadOnly = False
        Me.txtCurrent.MaxLength = 0
        Me.txtCurrent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurrent.Multiline = False
        Me.txtCurrent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurrent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCurrent.TabStop = True
        Me.txtCurrent.Visible = True
        Me.txtCurrent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCurrent.Name = "txtCurrent"
        '
        'cmbLicense
        '
        Me.cmbLicense.Size = New System.Drawing.Size(267, 21)
        Me.cmbLicense.Location = New System.Drawing.Point(245, 108)
        Me.cmbLicense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLicense.TabIndex = 1
        Me.cmbLicense.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLicense.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLicense.CausesValidation = True
        Me.cmbLicense.Enabled = True
        Me.cmbLicense.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLicense.IntegralHeight = True
        Me.cmbLicense.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLicense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLicense.Sorted = False
        Me.cmbLicense.TabStop = True
        Me.cmbLicense.Visible = True
        Me.cmbLicense.Name = "cmbLicense"
        '
        'HelpButton_Renamed
        '
        Me.HelpButton_Renamed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HelpButton_Renamed.Text = "&help"
        Me.HelpButton_Renamed.Size = New System.Drawing.Size(73, 21)
        Me.HelpButton_Renamed.Location = New System.Drawing.Point(8, 324)
        Me.HelpButton_Renamed.TabIndex = 4
        Me.HelpButton_Renamed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.HelpButton_Renamed.CausesValidation = True
        Me.HelpButton_Renamed.Enabled = True
        Me.HelpButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton_Renamed.TabStop = True
        Me.HelpButton_Renamed.Name = "HelpButton_Renamed"
        '
        'CancelButton_Renamed
        '
        Me.CancelButton_Renamed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = CType(Me.CancelButton_Renamed, System.Windows.Forms.IButtonControl)
        Me.CancelButton_Renamed.Text = "&cancel"
        Me.CancelButton_Renamed.Size = New System.Drawing.Size(73, 21)
        Me.CancelButton_Renamed.Location = New System.Drawing.Point(438, 324)
        Me.CancelButton_Renamed.TabIndex = 6
        Me.CancelButton_Renamed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton_Renamed.CausesValidation = True
        Me.CancelButton_Renamed.Enabled = True
        Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton_Renamed.TabStop = True
        Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
        '
        'OKButton
        '
        Me.OKButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OKButton.Text = "&ok"
        Me.AcceptButton = CType(Me.OKButton, System.Windows.Forms.IButtonControl)
        Me.OKButton.Size = New System.Drawing.Size(73, 21)
        Me.OKButton.Location = New System.Drawing.Point(347, 324)
        Me.OKButton.TabIndex = 5
        Me.OKButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.CausesValidation = True
        Me.OKButton.Enabled = True
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.TabStop = True
        Me.OKButton.Name = "OKButton"
        '
        'lblCurrent
        '
        Me.lblCurrent.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCurrent.Text = "current license"
        Me.lblCurrent.Size = New System.Drawing.Size(95, 13)
        Me.lblCurrent.Location = New System.Drawing.Point(142, 143)
        Me.lblCurrent.TabIndex = 2
        Me.lblCurrent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrent.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurrent.Enabled = True
        Me.lblCurrent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurrent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurrent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurrent.UseMnemonic = True
        Me.lblCurrent.Visible = True
        Me.lblCurrent.AutoSize = False
        Me.lblCurrent.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCurrent.Name = "lblCurrent"
        '
        'lblLicense
        '
        Me.lblLicense.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLicense.Text = "select a license"
        Me.lblLicense.Size = New System.Drawing.Size(95, 13)
        Me.lblLicense.Location = New System.Drawing.Point(142, 112)
        Me.lblLicense.TabIndex = 0
        Me.lblLicense.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.BackColor = System.Drawing.SystemColors.Control
        Me.lblLicense.Enabled = True
        Me.lblLicense.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLicense.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLicense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLicense.UseMnemonic = True
        Me.lblLicense.Visible = True
        Me.lblLicense.AutoSize = False
        Me.lblLicense.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblLicense.Name = "lblLicense"
        '
        'Image1
        '
        Me.Image1.Size = New System.Drawing.Size(121, 278)
        Me.Image1.Location = New System.Drawing.Point(8, 17)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.Enabled = True
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Visible = True
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image1.Name = "Image1"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Line1.Visible = True
        Me.Line1.Location = New System.Drawing.Point(7, 312)
        Me.Line1.Size = New System.Drawing.Size(502, 1)
        Me.Line1.Name = "Line1"
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Line2.Visible = True
        Me.Line2.Location = New System.Drawing.Point(7, 313)
        Me.Line2.Size = New System.Drawing.Size(502, 1)
        Me.Line2.Name = "Line2"
        '
        'frmMain
        '
        Me.Controls.Add(Me.txtCurrent)
        Me.Controls.Add(Me.cmbLicense)
        Me.Controls.Add(Me.HelpButton_Renamed)
        Me.Controls.Add(Me.CancelButton_Renamed)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Line2)
        Me.ResumeLayout(False)
        Me.PerformLayout()
	End Sub
#End Region 
End Class
