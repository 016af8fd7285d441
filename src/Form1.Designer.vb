Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.lblEinleitung = New System.Windows.Forms.Label
        Me.txtEingabe = New System.Windows.Forms.TextBox
        Me.lblEingabe = New System.Windows.Forms.Label
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnEnde = New System.Windows.Forms.Button
        Me.btnLoeschen = New System.Windows.Forms.Button
        Me.txtErgebnis = New System.Windows.Forms.TextBox
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mnuAnzeigen = New System.Windows.Forms.MenuItem
        Me.cmnuConfigure = New System.Windows.Forms.MenuItem
        Me.mnuBeenden = New System.Windows.Forms.MenuItem
        Me.mnuHauptmenu = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuClose = New System.Windows.Forms.MenuItem
        Me.mnuOptions = New System.Windows.Forms.MenuItem
        Me.mnuConfigure = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuInfo = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'lblEinleitung
        '
        Me.lblEinleitung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEinleitung.Location = New System.Drawing.Point(16, 16)
        Me.lblEinleitung.Name = "lblEinleitung"
        Me.lblEinleitung.Size = New System.Drawing.Size(320, 56)
        Me.lblEinleitung.TabIndex = 0
        Me.lblEinleitung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEingabe
        '
        Me.txtEingabe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEingabe.Location = New System.Drawing.Point(91, 80)
        Me.txtEingabe.Name = "txtEingabe"
        Me.txtEingabe.Size = New System.Drawing.Size(248, 20)
        Me.txtEingabe.TabIndex = 1
        Me.txtEingabe.Text = ""
        '
        'lblEingabe
        '
        Me.lblEingabe.Location = New System.Drawing.Point(16, 80)
        Me.lblEingabe.Name = "lblEingabe"
        Me.lblEingabe.Size = New System.Drawing.Size(64, 23)
        Me.lblEingabe.TabIndex = 2
        Me.lblEingabe.Text = "Eingabe:"
        Me.lblEingabe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnStart.Location = New System.Drawing.Point(264, 120)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.TabIndex = 3
        Me.btnStart.Text = "Start"
        '
        'btnEnde
        '
        Me.btnEnde.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnde.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEnde.Location = New System.Drawing.Point(264, 352)
        Me.btnEnde.Name = "btnEnde"
        Me.btnEnde.TabIndex = 4
        Me.btnEnde.Text = "Ende"
        '
        'btnLoeschen
        '
        Me.btnLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoeschen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLoeschen.Location = New System.Drawing.Point(264, 160)
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.TabIndex = 6
        Me.btnLoeschen.Text = "Löschen"
        '
        'txtErgebnis
        '
        Me.txtErgebnis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtErgebnis.BackColor = System.Drawing.SystemColors.Control
        Me.txtErgebnis.Location = New System.Drawing.Point(16, 120)
        Me.txtErgebnis.Multiline = True
        Me.txtErgebnis.Name = "txtErgebnis"
        Me.txtErgebnis.ReadOnly = True
        Me.txtErgebnis.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErgebnis.Size = New System.Drawing.Size(240, 256)
        Me.txtErgebnis.TabIndex = 7
        Me.txtErgebnis.Text = ""
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAnzeigen, Me.cmnuConfigure, Me.mnuBeenden})
        '
        'mnuAnzeigen
        '
        Me.mnuAnzeigen.Index = 0
        Me.mnuAnzeigen.Text = "Wiederherstellen"
        '
        'cmnuConfigure
        '
        Me.cmnuConfigure.Index = 1
        Me.cmnuConfigure.Text = "Konfigurieren"
        '
        'mnuBeenden
        '
        Me.mnuBeenden.Index = 2
        Me.mnuBeenden.Text = "Beenden"
        '
        'mnuHauptmenu
        '
        Me.mnuHauptmenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClose})
        Me.mnuFile.Text = "Datei"
        '
        'mnuClose
        '
        Me.mnuClose.Index = 0
        Me.mnuClose.Text = "Beenden"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 1
        Me.mnuOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConfigure})
        Me.mnuOptions.Text = "Optionen"
        '
        'mnuConfigure
        '
        Me.mnuConfigure.Index = 0
        Me.mnuConfigure.Text = "Konfigurieren"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInfo})
        Me.mnuHelp.Text = "Hilfe"
        '
        'mnuInfo
        '
        Me.mnuInfo.Index = 0
        Me.mnuInfo.Text = "Info"
        '
        'Form1
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnLoeschen
        Me.ClientSize = New System.Drawing.Size(352, 385)
        Me.Controls.Add(Me.txtErgebnis)
        Me.Controls.Add(Me.txtEingabe)
        Me.Controls.Add(Me.btnLoeschen)
        Me.Controls.Add(Me.btnEnde)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.lblEingabe)
        Me.Controls.Add(Me.lblEinleitung)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuHauptmenu
        Me.Name = "Form1"
        Me.Text = "MiniSpell"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblEinleitung As System.Windows.Forms.Label
    Friend WithEvents lblEingabe As System.Windows.Forms.Label
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnEnde As System.Windows.Forms.Button
    Friend WithEvents txtEingabe As System.Windows.Forms.TextBox
    Friend WithEvents btnLoeschen As System.Windows.Forms.Button
    Friend WithEvents txtErgebnis As System.Windows.Forms.TextBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAnzeigen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHauptmenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuBeenden As System.Windows.Forms.MenuItem
    Friend WithEvents cmnuConfigure As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConfigure As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInfo As System.Windows.Forms.MenuItem

End Class
