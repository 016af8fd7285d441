' Spells typed text with the German spelling alphabet and keeps two yes/no settings that shape
' both the spelling and the tray icon. The Start button passes the input to Uebersetzen, which
' turns each character into a code word on its own line. The settings are stored with SaveSetting
' under the program name set at load. ReadConfig is called afresh by every handler that needs
' them, and WriteConfig stores them after the configuration dialog returns OK. The other handlers
' restore the window from the tray, ask before quitting, and hide the tray icon before the process
' stops.
Option Strict On
Option Explicit On 

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Ergebnis As String
    ''' <summary>
    ''' Application name used as the settings key; it is set only in Form1_Load, so ReadConfig and
    ''' WriteConfig rely on the load having run first.
    ''' </summary>
    Private ProgramName As String
    ''' <summary>
    ''' Title of every quit confirmation box, built from ProgramName at load.
    ''' </summary>
    Private ProgramEnd As String

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProgramName = "MiniSpell"
        ' With the name above this gives "MiniSpell beenden".
        ProgramEnd = ProgramName & " beenden"

        lblEinleitung.Text = "Bitte geben Sie ein zu buchstabierendes" & vbCrLf & "Wort ein und klicken Sie auf Start"

        ' Trayicon initialisieren
        With NotifyIcon1
            .Text = "Mini Spell"
            .ContextMenu = ContextMenu1
        End With

        ' Konfiguration lesen
        Dim blnTrayIcon As Boolean
        Dim blnUmlaute As Boolean
        ' Only the tray flag is used here; on a read failure both flags stay False, which shows
        ' the icon.
        ReadConfig(blnUmlaute, blnTrayIcon)

        ' TrayIcon sichtbar oder unsichtbar
        If blnTrayIcon = False Then
            ' A stored trayicon value of "1" hides the icon; any other or missing value shows it.
            ' WriteConfig applies the same rule.
            NotifyIcon1.Visible = True
        Else
            NotifyIcon1.Visible = False
        End If

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        'Wenn Eingabetext vorhanden, dann buchstabieren
        If Not txtEingabe.Text = Nothing Then
            ' Comparing a string with Nothing using = treats an empty string as equal, so an empty
            ' box takes the Else branch and both boxes are cleared.
            txtErgebnis.Text = Uebersetzen(txtEingabe.Text)
        Else
            txtErgebnis.Text = ""
            txtEingabe.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Walks the upper-cased characters once and appends one code word plus CRLF per character,
    ''' except that CH and SCH can be merged into one word when the Umlaute flag is False. Example:
    ''' "Ach" becomes "Anton", then "Charlotte", each followed by a line break.
    ''' </summary>
    Private Function Uebersetzen(ByVal Text As String) As String
        'Die Funktion liefert einen String mit allen buchstabierten Worten zurück
        Dim lngElement As Integer   'Elementcounter
        Dim chrChars As Char()      'zu buchstabierender String als char array
        Dim strStr As String        'jeweils ein Zeichen die Iteration
        Dim strTmp As String        'temporärer Ausgabestring

        ' Konfiguration lesen
        Dim blnTrayIcon As Boolean
        Dim blnUmlaute As Boolean
        ' The flag is read on every call, so a change saved in the dialog applies to the next
        ' Start without a restart.
        ReadConfig(blnUmlaute, blnTrayIcon)

        'Text in Großbuchstaben konvertieren
        Text = Text.ToUpper()
        'in ein Char-Array konvertieren
        chrChars = Text.ToCharArray()
        ' Starts empty, so an empty input (UBound -1, loop never runs) returns "".
        strTmp = ""
        'Elemente im String durchlaufen
        For lngElement = 0 To UBound(chrChars) Step 1
            'aktuelles Element entsprechend codieren
            strStr = chrChars(lngElement).ToString
            ' Lowercase input was upper-cased above, so only capitals need to be compared.
            If strStr = "A" Then
                strTmp = strTmp & "Anton" & vbCrLf
            ElseIf strStr = "Ä" Then
                strTmp = strTmp & "Ärger" & vbCrLf
            ElseIf strStr = "B" Then
                strTmp = strTmp & "Berta" & vbCrLf
            ElseIf strStr = "C" Then
                ' A C in the last position cannot begin CH, and this guard keeps the index lookup
                ' below inside the array.
                If Not lngElement >= UBound(chrChars) Then
                    If blnUmlaute = False Then
                        ' Adding one here and then letting Next add another skips the H. For
                        ' "ACH": C at index 1 gives Charlotte, lngElement becomes 2, Next makes it
                        ' 3, which is past UBound 2, so the loop ends.
                        If chrChars(lngElement + 1) = "H"c Then
                            strTmp = strTmp & "Charlotte" & vbCrLf
                            'Flag, damit Element übersprungen werden kann
                            lngElement = lngElement + 1
                        Else
                            strTmp = strTmp & "Cäsar" & vbCrLf
                        End If
                    Else
                        strTmp = strTmp & "Cäsar" & vbCrLf
                    End If
                Else
                    strTmp = strTmp & "Cäsar" & vbCrLf
                End If
            ElseIf strStr = "D" Then
                strTmp = strTmp & "Dora" & vbCrLf
            ElseIf strStr = "E" Then
                strTmp = strTmp & "Emil" & vbCrLf
            ElseIf strStr = "F" Then
                strTmp = strTmp & "Friedrich" & vbCrLf
            ElseIf strStr = "G" Then
                strTmp = strTmp & "Gustav" & vbCrLf
            ElseIf strStr = "H" Then
                strTmp = strTmp & "Heinrich" & vbCrLf
            ElseIf strStr = "I" Then
                strTmp = strTmp & "Ida" & vbCrLf
            ElseIf strStr = "J" Then
                strTmp = strTmp & "Julius" & vbCrLf
            ElseIf strStr = "K" Then
                strTmp = strTmp & "Kaufmann" & vbCrLf
            ElseIf strStr = "L" Then
                strTmp = strTmp & "Ludwig" & vbCrLf
            ElseIf strStr = "M" Then
                strTmp = strTmp & "Martha" & vbCrLf
            ElseIf strStr = "N" Then
                strTmp = strTmp & "Nordpol" & vbCrLf
            ElseIf strStr = "O" Then
                strTmp = strTmp & "Otto" & vbCrLf
            ElseIf strStr = "Ö" Then
                strTmp = strTmp & "Ökonom" & vbCrLf
            ElseIf strStr = "P" Then
                strTmp = strTmp & "Paula" & vbCrLf
            ElseIf strStr = "Q" Then
                strTmp = strTmp & "Quelle" & vbCrLf
            ElseIf strStr = "R" Then
                strTmp = strTmp & "Richard" & vbCrLf
            ElseIf strStr = "S" Then
                ' SCH needs two more characters. For "TISCH" (UBound 4), S is at index 2 and 2 + 2
                ' = 4 is not above 4, so the check below runs and gives Schule.
                If Not (lngElement + 2) > UBound(chrChars) Then
                    If blnUmlaute = False Then
                        ' And evaluates both operands, which is fine here because the guard above
                        ' already proved both indices are in range.
                        If chrChars(lngElement + 1) = "C"c And _
                        chrChars(lngElement + 2) = "H"c Then
                            strTmp = strTmp & "Schule" & vbCrLf
                            ' Skips C and H; the Next step then moves past them.
                            lngElement = lngElement + 2
                        Else
                            strTmp = strTmp & "Samuel" & vbCrLf
                        End If
                    Else
                        strTmp = strTmp & "Samuel" & vbCrLf
                    End If
                Else
                    strTmp = strTmp & "Samuel" & vbCrLf
                End If
            ElseIf strStr = "ß" Then
                ' ToUpper maps each character to a single character, so ß is left as it is and
                ' reaches this branch.
                strTmp = strTmp & "scharfes s" & vbCrLf
            ElseIf strStr = "T" Then
                strTmp = strTmp & "Theodor" & vbCrLf
            ElseIf strStr = "U" Then
                strTmp = strTmp & "Ulrich" & vbCrLf
            ElseIf strStr = "Ü" Then
                strTmp = strTmp & "Übermut" & vbCrLf
            ElseIf strStr = "V" Then
                strTmp = strTmp & "Viktor" & vbCrLf
            ElseIf strStr = "W" Then
                strTmp = strTmp & "Wilhelm" & vbCrLf
            ElseIf strStr = "X" Then
                strTmp = strTmp & "Xanthippe" & vbCrLf
            ElseIf strStr = "Y" Then
                strTmp = strTmp & "Ypsilon" & vbCrLf
            ElseIf strStr = "Z" Then
                strTmp = strTmp & "Zacharias" & vbCrLf
            ElseIf strStr = "/" Then
                ' Punctuation yields its German name in angle brackets instead of a code word.
                strTmp = strTmp & "<Schrägstrich>" & vbCrLf
            ElseIf strStr = ":" Then
                strTmp = strTmp & "<Doppelpunkt>" & vbCrLf
            ElseIf strStr = "." Then
                strTmp = strTmp & "<Punkt>" & vbCrLf
            ElseIf strStr = "?" Then
                strTmp = strTmp & "<Fragezeichen>" & vbCrLf
            ElseIf strStr = "!" Then
                strTmp = strTmp & "<Rufzeichen>" & vbCrLf
            ElseIf strStr = "-" Then
                strTmp = strTmp & "<Minus>" & vbCrLf
            ElseIf strStr = "+" Then
                strTmp = strTmp & "<Plus>" & vbCrLf
            ElseIf strStr = "=" Then
                strTmp = strTmp & "<Gleichheitszeichen>" & vbCrLf
            ElseIf strStr = "(" Then
                strTmp = strTmp & "<Klammer auf>" & vbCrLf
            ElseIf strStr = ")" Then
                strTmp = strTmp & "<Klammer zu>" & vbCrLf
            ElseIf strStr = "[" Then
                strTmp = strTmp & "<eckige Klammer auf>" & vbCrLf
            ElseIf strStr = "]" Then
                strTmp = strTmp & "<eckige Klammer zu>" & vbCrLf
            ElseIf strStr = "{" Then
                strTmp = strTmp & "<geschweifte Klammer auf>" & vbCrLf
            ElseIf strStr = "}" Then
                strTmp = strTmp & "<geschweifte Klammer zu>" & vbCrLf
            ElseIf strStr = "\" Then
                strTmp = strTmp & "<Backslash>" & vbCrLf
            ElseIf strStr = " " Then
                strTmp = strTmp & "<Leerzeichen>" & vbCrLf
            ElseIf strStr = """" Then
                strTmp = strTmp & "<Anführungszeichen>" & vbCrLf
            ElseIf strStr = "," Then
                strTmp = strTmp & "<Komma>" & vbCrLf
            ElseIf strStr = "*" Then
                strTmp = strTmp & "<Stern>" & vbCrLf
            ElseIf strStr = "|" Then
                strTmp = strTmp & "<Pipe>" & vbCrLf
            ElseIf strStr = ">" Then
                strTmp = strTmp & "<Größer>" & vbCrLf
            ElseIf strStr = "<" Then
                strTmp = strTmp & "<Kleiner>" & vbCrLf
            ElseIf strStr = "_" Then
                strTmp = strTmp & "<Unterstrich>" & vbCrLf
            ElseIf strStr = "#" Then
                strTmp = strTmp & "<Raute>" & vbCrLf
            ElseIf strStr = "~" Then
                strTmp = strTmp & "<Tilde>" & vbCrLf
            ElseIf strStr = "0" Then
                ' Digits are spelled as German number words.
                strTmp = strTmp & "Null" & vbCrLf
            ElseIf strStr = "1" Then
                strTmp = strTmp & "Eins" & vbCrLf
            ElseIf strStr = "2" Then
                strTmp = strTmp & "Zwei" & vbCrLf
            ElseIf strStr = "3" Then
                strTmp = strTmp & "Drei" & vbCrLf
            ElseIf strStr = "4" Then
                strTmp = strTmp & "Vier" & vbCrLf
            ElseIf strStr = "5" Then
                strTmp = strTmp & "Fünf" & vbCrLf
            ElseIf strStr = "6" Then
                strTmp = strTmp & "Sechs" & vbCrLf
            ElseIf strStr = "7" Then
                strTmp = strTmp & "Sieben" & vbCrLf
            ElseIf strStr = "8" Then
                strTmp = strTmp & "Acht" & vbCrLf
            ElseIf strStr = "9" Then
                strTmp = strTmp & "Neun" & vbCrLf
            Else
                ' Any other character, such as a tab or an accented letter, gets an empty line.
                ' This keeps one line per input character, apart from merged CH and SCH.
                strTmp = strTmp & vbCrLf
            End If

        Next

        ' The result ends with a CRLF after the last word.
        Return strTmp

    End Function

    Private Sub btnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        'Objekte löschen
        txtErgebnis.Text = ""
        txtEingabe.Text = ""
    End Sub

    Private Sub cmnuConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuConfigure.Click
        ' A fresh dialog is created on each click, so it only knows the values passed in below.
        Dim ConfigureNew As New Configure

        ' Brings the window back from the tray or taskbar before the modal dialog opens.
        ShowInTaskbar = True
        WindowState = FormWindowState.Normal
        ' Konfiguration lesen
        Dim blnTrayIcon As Boolean
        Dim blnUmlaute As Boolean
        ReadConfig(blnUmlaute, blnTrayIcon)
        ' Seeds the dialog with the stored values so that it opens with the current state.
        ConfigureNew.pUmlaute = blnUmlaute
        ConfigureNew.pTrayIcon = blnTrayIcon
        ConfigureNew.ShowDialog()
        ' Only OK stores the values. WriteConfig also switches the icon visibility at once.
        If ConfigureNew.DialogResult = DialogResult.OK Then
            ' Konfiguration schreiben
            WriteConfig(ConfigureNew)
        End If
    End Sub

    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Dim blnTrayIcon As Boolean
        Dim blnUmlaute As Boolean
        ' Konfiguration lesen
        ReadConfig(blnUmlaute, blnTrayIcon)
        ' Minimizing deactivates the form. When the icon is shown (tray setting not "1"), the
        ' taskbar button is removed so that only the tray icon remains.
        If WindowState = FormWindowState.Minimized Then
            If blnTrayIcon = False Then
                ShowInTaskbar = False
            End If
        End If
    End Sub

    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        ' das Formular wieder anzeigen
        ShowInTaskbar = True
        WindowState = System.Windows.Forms.FormWindowState.Normal
        ' Same restore steps as mnuAnzeigen_Click: ShowInTaskbar undoes Form1_Deactivate and
        ' WindowState undoes the minimize.
        Me.Focus()
    End Sub

    Private Sub mnuAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnzeigen.Click
        ShowInTaskbar = True
        WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Converts the dialog's two flags to "1" or "0" and stores them. It also sets the icon
    ''' visibility right away, so Form1_Load need not run again. Returns False if saving throws.
    ''' </summary>
    Private Function WriteConfig(ByVal frmConfigure As Configure) As Boolean
        Dim strTray As String
        Dim strUmlaut As String

        ' Übergabe als numerischer Wert
        If frmConfigure.pUmlaute = True Then
            strUmlaut = "1"
        Else
            strUmlaut = "0"
        End If
        If frmConfigure.pTrayIcon = True Then
            strTray = "1"
            ' A True tray flag hides the icon, matching the rule in Form1_Load.
            NotifyIcon1.Visible = False
        Else
            strTray = "0"
            NotifyIcon1.Visible = True
        End If

        ' Einstellungen sichern
        Try
            ' Settings are stored as strings; ReadConfig treats only "1" as True.
            SaveSetting(ProgramName, "settings", "umlaut", strUmlaut)
            SaveSetting(ProgramName, "settings", "trayicon", strTray)
            ' Assigning to the function name sets the return value without leaving the function.
            WriteConfig = True
        Catch ex As Exception
            WriteConfig = False
        End Try
    End Function

    ''' <summary>
    ''' Fills both ByRef flags from the stored settings and returns True, or False if reading
    ''' throws. Both flags are reset first, so callers always get a defined value.
    ''' </summary>
    Private Function ReadConfig(ByRef Umlaute As Boolean, ByRef TrayIcon As Boolean) As Boolean
        'Beide Parameter auf False setzen, damit im Fehlerfall immer gut definiert
        Umlaute = False
        TrayIcon = False

        ' Einstellungen von der Registry lesen
        Dim strUmlaute As String
        Dim strTray As String
        Try
            ' A missing key yields the default "", which maps to False, as does any value other
            ' than "1".
            strUmlaute = GetSetting(ProgramName, "settings", "umlaut", "")
            strTray = GetSetting(ProgramName, "settings", "trayicon", "")
            If strUmlaute = "1" Then
                Umlaute = True
            End If
            If strTray = "1" Then
                TrayIcon = True
            End If
            ReadConfig = True
        Catch ex As Exception
            ReadConfig = False
        End Try
    End Function

    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click
        ' When minimized, the program quits without asking.
        If WindowState = FormWindowState.Minimized Then
            ' das Icon vorher entfernen
            NotifyIcon1.Visible = False
            'Beenden
            End
        Else
            ' Yes quits. No and Cancel both just return focus to the form.
            Dim result As DialogResult
            result = _
            MessageBox.Show("Programm beenden?", ProgramEnd, MessageBoxButtons.YesNoCancel, _
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If result = DialogResult.Yes Then
                ' das Icon entfernen
                NotifyIcon1.Visible = False
                'End-Anweisung beenden
                End
            ElseIf result = DialogResult.No Then
                Me.Focus()
            ElseIf result = DialogResult.Cancel Then
                Me.Focus()
            End If
        End If
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A close while minimized goes ahead without asking; only the icon is hidden.
        If WindowState = FormWindowState.Minimized Then
            ' das Icon vorher entfernen
            NotifyIcon1.Visible = False
        Else
            Dim result As DialogResult
            result = _
            MessageBox.Show("Programm beenden?", ProgramEnd, MessageBoxButtons.YesNoCancel, _
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' Setting e.Cancel keeps the form open for both No and Cancel.
            If result = DialogResult.No Then
                e.Cancel = True
            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True
            Else
                ' Only Yes reaches here; the close continues after the icon is hidden.
                NotifyIcon1.Visible = False
            End If
        End If
    End Sub

    Private Sub btnEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnde.Click
        ' Only Yes ends the program; No and Cancel leave it running unchanged.
        Dim result As DialogResult
        result = _
        MessageBox.Show("Programm beenden?", ProgramEnd, MessageBoxButtons.YesNoCancel, _
        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If result = DialogResult.Yes Then
            ' das Icon entfernen
            NotifyIcon1.Visible = False
            'Beenden
            End
        End If
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' Same confirm-then-End flow as btnEnde_Click, reached from the menu.
        Dim result As DialogResult
        result = _
        MessageBox.Show("Programm beenden?", ProgramEnd, MessageBoxButtons.YesNoCancel, _
        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If result = DialogResult.Yes Then
            ' das Icon entfernen
            NotifyIcon1.Visible = False
            'End-Anweisung beenden
            End
        End If
    End Sub

    ''' <summary>
    ''' Same steps as cmnuConfigure_Click, reached from the main menu instead of the context menu.
    ''' </summary>
    Private Sub mnuConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigure.Click
        Dim ConfigureNew As New Configure

        ShowInTaskbar = True
        WindowState = FormWindowState.Normal
        ' Konfiguration lesen
        Dim blnTrayIcon As Boolean
        Dim blnUmlaute As Boolean
        ReadConfig(blnUmlaute, blnTrayIcon)
        ConfigureNew.pUmlaute = blnUmlaute
        ConfigureNew.pTrayIcon = blnTrayIcon
        ConfigureNew.ShowDialog()
        If ConfigureNew.DialogResult = DialogResult.OK Then
            ' Konfiguration schreiben
            WriteConfig(ConfigureNew)
        End If
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        ' Each click opens another non-modal info window.
        Dim frmNewInfo As New frmInfo
        frmNewInfo.Text = "Information"
        frmNewInfo.Show()
    End Sub
End Class
