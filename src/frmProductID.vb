Friend Class frmProductID

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The typed ID is saved where MainLoad reads it at the next start. The program then goes on as
    ''' the demo.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        SaveSetting(Application.ProductName, "Settings", "ProductID", txtProductID.Text)
        gblnAgree = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        gblnAgree = False
        Me.Close()
    End Sub
End Class
