Partial Public Class Configure
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxUmlaute As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTrayIcon As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblTafelInfo As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Configure))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblTafelInfo = New System.Windows.Forms.Label
        Me.cbxTrayIcon = New System.Windows.Forms.CheckBox
        Me.cbxUmlaute = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTafelInfo)
        Me.GroupBox1.Controls.Add(Me.cbxTrayIcon)
        Me.GroupBox1.Controls.Add(Me.cbxUmlaute)
        Me.GroupBox1.Location = New System.Drawing.Point(32, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 240)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Grundeinstellungen"
        '
        'lblTafelInfo
        '
        Me.lblTafelInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTafelInfo.Location = New System.Drawing.Point(16, 184)
        Me.lblTafelInfo.Name = "lblTafelInfo"
        Me.lblTafelInfo.Size = New System.Drawing.Size(176, 40)
        Me.lblTafelInfo.TabIndex = 2
        Me.lblTafelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbxTrayIcon
        '
        Me.cbxTrayIcon.Location = New System.Drawing.Point(16, 88)
        Me.cbxTrayIcon.Name = "cbxTrayIcon"
        Me.cbxTrayIcon.Size = New System.Drawing.Size(176, 48)
        Me.cbxTrayIcon.TabIndex = 1
        '
        'cbxUmlaute
        '
        Me.cbxUmlaute.Location = New System.Drawing.Point(16, 32)
        Me.cbxUmlaute.Name = "cbxUmlaute"
        Me.cbxUmlaute.Size = New System.Drawing.Size(176, 48)
        Me.cbxUmlaute.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(32, 280)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Abbruch"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(173, 280)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'Configure
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 318)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Configure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Konfigurieren"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
