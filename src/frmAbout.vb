''' <summary>
''' An about box: loading it writes the application's product name and version into lblVersion, and
''' OK closes it.
''' </summary>
Friend Class frmAbout

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = Application.ProductName & " version " & Application.ProductVersion
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
