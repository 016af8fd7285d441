Imports System.ComponentModel

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    ''' <summary>
    ''' Backing value for pUmlaute; the caller sets it before the dialog loads and reads it back
    ''' after OK.
    ''' </summary>
    Private myUmlaute As Boolean
    Public Property pUmlaute() As Boolean
        Get
            Return myUmlaute
        End Get
        Set(ByVal Value As Boolean)
            myUmlaute = Value
        End Set
    End Property

    ''' <summary>
    ''' Backing value for pTrayIcon; the checkbox label reads as disabling, so True means the tray
    ''' icon is turned off.
    ''' </summary>
    Private myTrayIcon As Boolean
    Public Property pTrayIcon() As Boolean
        Get
            Return myTrayIcon
        End Get
        Set(ByVal Value As Boolean)
            myTrayIcon = Value
        End Set
    End Property

    Private myUmlauteEntriegeln As Boolean

    Public Property pUmlauteEntriegeln() As Boolean
        Get
            Return myUmlauteEntriegeln
        End Get
        Set(ByVal Value As Boolean)
            myUmlauteEntriegeln = Value
        End Set
    End Property


    ''' <summary>
    ''' Runs as the form loads, so pUmlaute and pTrayIcon must be set before showing the dialog, or
    ''' both boxes start unchecked.
    ''' </summary>
    Private Sub Configure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbxUmlaute.Text = "Umlaute einzeln buchstabieren" & vbCrLf & "(ch als c-h und sch als s-c-h)"
        cbxUmlaute.Checked = pUmlaute
        cbxTrayIcon.Text = "Tray-Icon deaktivieren"
        cbxTrayIcon.Checked = pTrayIcon

        lblTafelInfo.Text = "Verwendete Buchstabier-Tafel ist:" & vbCrLf & "Deutschland DIN 5009"

    End Sub

    ''' <summary>
    ''' The properties are written only here, so after Cancel they still hold the values the caller
    ''' passed in.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cbxUmlaute.Checked = True Then
            pUmlaute = True
        Else
            pUmlaute = False
        End If

        If cbxTrayIcon.Checked = True Then
            pTrayIcon = True
        Else
            pTrayIcon = False
        End If

        ' Setting DialogResult before closing makes ShowDialog return OK to the caller.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The properties stay untouched, and ShowDialog returns Cancel.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
