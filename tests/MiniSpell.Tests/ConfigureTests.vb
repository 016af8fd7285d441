''' <summary>
''' Drives the modal Configure dialog from the main menu and the tray menu, checking what it writes
''' to the stored options on OK and on Abbruch and how the tray icon follows. UseDialog starts a
''' timer before clicking the menu item, because the click does not return until the dialog closes.
''' The timer's tick finds the open dialog, records its check boxes, sets them and closes it.
''' StoredOptions sets both options before each form is made and restores them afterwards.
''' </summary>
Public Class ConfigureTests

    ''' <summary>
    ''' Clicks a menu item that opens the modal Configure dialog; a timer then sets the dialog's
    ''' check boxes and clicks OK or Abbruch. Returns the check boxes as the dialog opened.
    ''' </summary>
    Private Shared Function UseDialog(ByVal menu As MenuItem, ByVal umlaut As Boolean, ByVal trayIcon As Boolean, ByVal ok As Boolean) As Boolean()
        Dim opened As Boolean() = Nothing
        ' A Windows Forms timer ticks on the UI thread, so its handler still runs inside the modal
        ' dialog's message loop.
        Using timer As New Timer
            timer.Interval = 50
            AddHandler timer.Tick, _
                Sub()
                    For Each frm As Form In Application.OpenForms
                        Dim dialog As MiniSpell.Configure = TryCast(frm, MiniSpell.Configure)
                        If dialog IsNot Nothing AndAlso dialog.Visible Then
                            ' Stopping first keeps later ticks from touching the dialog again
                            ' while it closes.
                            timer.Stop()
                            opened = New Boolean() {dialog.cbxUmlaute.Checked, dialog.cbxTrayIcon.Checked}
                            dialog.cbxUmlaute.Checked = umlaut
                            dialog.cbxTrayIcon.Checked = trayIcon
                            If ok Then dialog.btnOK.PerformClick() Else dialog.btnCancel.PerformClick()
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            menu.PerformClick()
        End Using
        ' Stays Nothing if no visible Configure dialog was found before the menu click returned.
        Return opened
    End Function

    <Fact>
    Public Sub Ok_StoresOptionsAndHidesOrShowsTrayIcon()
        Using options As New StoredOptions("1", "0"), frm As New MiniSpell.Form1
            frm.Show()
            Assert.True(frm.NotifyIcon1.Visible)

            ' Stored umlaut "1" and trayicon "0" open as {True, False}; OK with {False, True}
            ' stores "0" and "1" and hides the icon.
            Assert.Equal(New Boolean() {True, False}, UseDialog(frm.mnuConfigure, False, True, True))
            Assert.Equal("0", StoredOptions.Read("umlaut"))
            Assert.Equal("1", StoredOptions.Read("trayicon"))
            Assert.False(frm.NotifyIcon1.Visible)

            ' the tray menu's Konfigurieren
            Assert.Equal(New Boolean() {False, True}, UseDialog(frm.cmnuConfigure, True, False, True))
            Assert.Equal("1", StoredOptions.Read("umlaut"))
            Assert.Equal("0", StoredOptions.Read("trayicon"))
            Assert.True(frm.NotifyIcon1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Abbruch_StoresNothing()
        ' empty values read as off, but OK would write "0"
        Using options As New StoredOptions("", ""), frm As New MiniSpell.Form1
            frm.Show()
            UseDialog(frm.mnuConfigure, True, True, False)
            Assert.Equal("", StoredOptions.Read("umlaut"))
            Assert.Equal("", StoredOptions.Read("trayicon"))
            Assert.True(frm.NotifyIcon1.Visible)
        End Using
    End Sub

End Class
