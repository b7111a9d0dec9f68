Imports FileBatchRename

Public Class LicenceTests

    Public Sub New()
        Fresh()
    End Sub

    <Fact>
    Public Sub OkOnTheLicenceDialogOpensTheMainWindowAsTheDemo()
        ' StartMain answers the licence dialog with OK. Since no product ID is saved, the window
        ' shows as the demo: Add Files is on, and Process is off while the list is empty.
        Dim main As frmMain = StartMain()
        Assert.True(main.Visible)
        Assert.False(gblnProductID)
        Assert.True(main.Command1.Enabled)
        Assert.False(main.btnProcess.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub CancelOnTheLicenceDialogEndsTheProgram()
        ' Built directly, not through StartMain, so the licence dialog can be answered with Cancel
        ' instead.
        Dim main As New frmMain()
        Reply("Welcome to FileBatchRename", "Cancel")
        Act(AddressOf main.Show)
        Assert.True(main.IsDisposed)
        ' The window never finished loading, so it saved none of its settings.
        Assert.Equal("", GetSetting("FileBatchRename", "UserData", "txtStep"))
    End Sub

    <Fact>
    Public Sub AnIdThatIsEmptyOrMalformedFailsBothChecks()
        For Each id As String In {"", Nothing, "1234-5678", "ABCD-EFGH-IJKL-MNOP", "1234567890123456"}
            Assert.False(CheckSN1(id), id)
            Assert.False(CheckSN2(id), id)
        Next
        ' Well formed, but its check digits are wrong.
        Assert.True(CheckSN1("1111-1111-1111-1111"))
        ' The check sum is 4271 + 1 × (7 + 8 + … + 18) = 4271 + 150 = 4421, so the last group
        ' would have to be 4421, not 1111.
        Assert.False(CheckSN2("1111-1111-1111-1111"))
    End Sub

    <Fact>
    Public Sub TheAboutLinkOpensTheAboutBox()
        Dim main As frmMain = StartMain()
        Dim shown As String = ""
        Reply("About FileBatchRename", "OK", Sub(f) shown = Find(Of Label)(f).Text)
        ' LinkLabel has no PerformClick, so its protected OnLinkClicked is raised for its first
        ' link.
        Act(Sub() Raise(main.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.LinkLabel1.Links(0))))
        Assert.Contains("version", shown)
        main.Close()
    End Sub

End Class
