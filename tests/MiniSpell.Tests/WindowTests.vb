Public Class WindowTests

    ''' <summary>
    ''' Minimizes the form through the window manager (Xvfb needs one running), pumping messages
    ''' until it is minimized. A request sent before the manager took the new window is lost, so
    ''' it is sent again. Where the manager deactivates the form at once and the form leaves the
    ''' taskbar, Mono may make the window anew, restored, so that ends the wait as well.
    ''' </summary>
    Private Shared Sub Minimize(ByVal frm As Form)
        Dim until As Date = Now.AddSeconds(10)
        While frm.WindowState <> FormWindowState.Minimized AndAlso frm.ShowInTaskbar AndAlso Now < until
            frm.WindowState = FormWindowState.Minimized
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
    End Sub

    <Fact>
    Public Sub Tray_MinimizedFormLeavesTaskbarAndWiederherstellenBringsItBack()
        Using options As New StoredOptions("0", "0"), frm As New MiniSpell.Form1
            frm.Show()
            Minimize(frm)
            ' the window manager does not always deactivate the form on its own
            GetType(Form).GetMethod("OnDeactivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(frm, New Object() {EventArgs.Empty})
            Assert.False(frm.ShowInTaskbar)

            frm.mnuAnzeigen.PerformClick()
            Assert.Equal(FormWindowState.Normal, frm.WindowState)
            Assert.True(frm.ShowInTaskbar)
        End Using
    End Sub

    <Fact>
    Public Sub Close_WhileMinimizedClosesWithoutAskingAndHidesTrayIcon()
        ' With the tray icon off, Deactivate leaves the minimized form as it is; the icon is then
        ' shown by hand.
        Using options As New StoredOptions("0", "1"), frm As New MiniSpell.Form1
            Dim iconAtClose As Boolean = True
            AddHandler frm.Closed, Sub() iconAtClose = frm.NotifyIcon1.Visible
            frm.Show()
            Minimize(frm)
            Assert.Equal(FormWindowState.Minimized, frm.WindowState)
            frm.NotifyIcon1.Visible = True
            frm.Close()
            Assert.True(frm.IsDisposed)
            Assert.False(iconAtClose)
        End Using
    End Sub

    <Fact>
    Public Sub Info_OpensInformationWindowNamingTheProgram()
        Using options As New StoredOptions("0", "1"), frm As New MiniSpell.Form1
            frm.Show()
            frm.mnuInfo.PerformClick()
            Using info As MiniSpell.frmInfo = Application.OpenForms.OfType(Of MiniSpell.frmInfo)().Single()
                Assert.Equal("Information", info.Text)
                Assert.Contains("MiniSpell", info.lblInfo.Text)
            End Using
        End Using
    End Sub

End Class
