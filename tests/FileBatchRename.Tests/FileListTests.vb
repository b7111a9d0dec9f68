Imports FileBatchRename

Public Class FileListTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so Fresh runs before every test and each starts
    ''' with no settings, no undo file and no open form.
    ''' </summary>
    Public Sub New()
        Fresh()
    End Sub

    ''' <summary>
    ''' Each row as its file name, "&gt;" and its second column, the Rename To preview; the folder
    ''' part is dropped because NewFolder makes a random one.
    ''' </summary>
    Private Shared Function Rows(ByVal main As frmMain) As String()
        Return main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) Path.GetFileName(i.Text) & ">" & i.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub AddFilesMakesARowWithItsPreviewForEachFile()
        Dim folder As String = NewFolder("a.txt", "b.txt")
        Dim main As frmMain = StartMain()
        AddFiles(main, folder & "/a.txt", folder & "/b.txt")
        Assert.Equal({"a.txt>a.txt", "b.txt>b.txt"}, Rows(main))
        ' The row's own text keeps the full path that was added.
        Assert.Equal(folder & "/a.txt", main.ListView1.Items(0).Text)
        Assert.True(main.btnProcess.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub AddDirectoryMakesARowForEveryFileOfTheFolder()
        Dim folder As String = NewFolder("a.txt", "b.txt", "c.txt")
        Dim main As frmMain = StartMain()
        Reply("Browse For Folder", "OK", Sub(f) PickFolder(f, folder))
        Act(AddressOf main.Button2.PerformClick)
        ' Sorted, since the order in which the folder's files are listed is not fixed here.
        Assert.Equal({"a.txt>a.txt", "b.txt>b.txt", "c.txt>c.txt"}, Rows(main).OrderBy(Function(r) r))
        main.Close()
    End Sub

    <Fact>
    Public Sub UpAndDownMoveTheSelectedRowsWithTheirPreviews()
        Dim folder As String = NewFolder("a.txt", "b.txt", "c.txt")
        Dim main As frmMain = StartMain()
        ' Uppercase previews show that each preview moves with its row rather than staying in
        ' place.
        main.cmbCase.SelectedIndex = 1
        AddFiles(main, folder & "/a.txt", folder & "/b.txt", folder & "/c.txt")
        main.ListView1.Items(2).Selected = True
        main.cmdUp.PerformClick()
        Assert.Equal({"a.txt>A.TXT", "c.txt>C.TXT", "b.txt>B.TXT"}, Rows(main))
        Assert.True(main.ListView1.Items(1).Selected)
        ' Row 1 (c.txt) is still selected, so Down moves a.txt and c.txt together below b.txt: a,
        ' c, b becomes b, a, c.
        main.ListView1.Items(0).Selected = True
        main.cmdDown.PerformClick()
        Assert.Equal({"b.txt>B.TXT", "a.txt>A.TXT", "c.txt>C.TXT"}, Rows(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub RemoveAndTheDotKeyRemoveTheSelectedRowsAndRemoveAllEmptiesTheList()
        Dim folder As String = NewFolder("a.txt", "b.txt", "c.txt", "d.txt")
        Dim main As frmMain = StartMain()
        AddFiles(main, folder & "/a.txt", folder & "/b.txt", folder & "/c.txt", folder & "/d.txt")
        main.ListView1.Items(0).Selected = True
        main.ListView1.Items(2).Selected = True
        ' Command3 removes rows 0 and 2, a.txt and c.txt, in one click.
        main.Command3.PerformClick()
        Assert.Equal({"b.txt>b.txt", "d.txt>d.txt"}, Rows(main))
        main.ListView1.Items(1).Selected = True
        Raise(main.ListView1, "OnKeyPress", New KeyPressEventArgs("."c))
        Assert.Equal({"b.txt>b.txt"}, Rows(main))
        main.Command4.PerformClick()
        Assert.Empty(main.ListView1.Items)
        Assert.False(main.btnProcess.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub TheDemoStopsThe101stFileWithItsMessage()
        ' 102 files is more than the 100 the demo takes. With one welcome reply queued, the
        ' licence dialog must come up exactly once, since a second would go unanswered and fail
        ' Act.
        Dim folder As String = NewFolder(Enumerable.Range(1, 102).Select(Function(i) i & ".txt").ToArray())
        Dim main As frmMain = StartMain()
        Reply("Browse For Folder", "OK", Sub(f) PickFolder(f, folder))
        Reply("Welcome to FileBatchRename", "OK")
        Act(AddressOf main.Button2.PerformClick)
        Assert.Equal(100, main.ListView1.Items.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub NumberedPreviewsFollowThePositionsAfterAddRemoveAndMove()
        Dim folder As String = NewFolder("a.txt", "b.txt", "c.txt", "d.txt")
        Dim main As frmMain = StartMain()
        main.txtNameText.Text = "p"
        main.txtStart.Value = 5
        main.txtStep.Value = 2
        main.cmbNumbers.SelectedIndex = 1
        AddFiles(main, folder & "/a.txt", folder & "/b.txt", folder & "/c.txt", folder & "/d.txt")
        ' The width comes from 5 + 2 * 4 = 13, which has two digits, so 5, 7, 9 and 11 become 05,
        ' 07, 09 and 11.
        Assert.Equal({"a.txt>p05.txt", "b.txt>p07.txt", "c.txt>p09.txt", "d.txt>p11.txt"}, Rows(main))
        main.ListView1.Items(0).Selected = True
        main.Command3.PerformClick()
        ' Numbers follow positions, not files: b.txt is now first and takes 05.
        Assert.Equal({"b.txt>p05.txt", "c.txt>p07.txt", "d.txt>p09.txt"}, Rows(main))
        main.ListView1.Items(2).Selected = True
        main.cmdUp.PerformClick()
        Assert.Equal({"b.txt>p05.txt", "d.txt>p07.txt", "c.txt>p09.txt"}, Rows(main))
        ' d.txt is still selected, so Down moves it back and the two numbers swap again.
        main.cmdDown.PerformClick()
        Assert.Equal({"b.txt>p05.txt", "c.txt>p07.txt", "d.txt>p09.txt"}, Rows(main))
        main.Close()
    End Sub

End Class
