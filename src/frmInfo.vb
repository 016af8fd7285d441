Partial Public Class frmInfo
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ' InitializeComponent builds the designer controls, lblInfo among them, which the Load
        ' handler below writes to.
        Me.InitializeComponent()
    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Name und Version aus der Assembly lesen
        Dim asmName As System.Reflection.AssemblyName = GetType(frmInfo).Assembly.GetName()
        ' Name and version go on separate lines, split by a CR LF pair.
        lblInfo.Text = asmName.Name & vbCrLf & "Version " & asmName.Version.ToString()
    End Sub

End Class
