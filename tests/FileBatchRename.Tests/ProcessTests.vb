Imports FileBatchRename
Imports System.Drawing

Public Class ProcessTests

    ''' <summary>
    ''' xUnit makes a new instance per test, so each test gets its own folder holding a.txt and
    ''' b.txt.
    ''' </summary>
    Private ReadOnly folder As String = NewFolder("a.txt", "b.txt")
    Private ReadOnly main As frmMain

    ' Each test starts with a.txt and b.txt in the list, to be made uppercase.
    Public Sub New()
        Fresh()
        main = StartMain()
        main.cmbCase.SelectedIndex = 1
        AddFiles(main, folder & "/a.txt", folder & "/b.txt")
    End Sub

    Private Function FilesOnDisk() As String()
        ' File names only, sorted, so the check does not depend on the random folder or on listing
        ' order.
        Return Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    Private Function RowColours() As Color()
        ' Row colours report results: gray once renamed, red when a rename or undo failed, black
        ' after undo.
        Return main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.ForeColor).ToArray()
    End Function

    Private Sub Process()
        ' The message at the end of a run is captioned with the main window's title.
        Reply(main.Text, "OK")
        Act(AddressOf main.btnProcess.PerformClick)
    End Sub

    Private Sub Undo()
        ' Undo shows two dialogs captioned Undo: a question answered Yes, then a message answered
        ' OK.
        Reply("Undo", "Yes")
        Reply("Undo", "OK")
        Act(AddressOf main.btnUndo.PerformClick)
    End Sub

    <Fact>
    Public Sub ProcessRenamesTheFilesGreysTheRowsAndWritesTheUndoHistory()
        Process()
        Assert.Equal({"A.TXT", "B.TXT"}, FilesOnDisk())
        Assert.Equal({Color.Gray, Color.Gray}, RowColours())
        ' One line per renamed file, with the old path and the new path joined by |.
        Assert.Equal({folder & "/a.txt|" & folder & "/A.TXT", folder & "/b.txt|" & folder & "/B.TXT"}, File.ReadAllLines(UndoFile))
        Assert.True(main.btnUndo.Enabled)
        Assert.False(main.btnProcess.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub ProcessClosesTheWindowWhenCloseWhenFinishIsChecked()
        main.Check1.Checked = True
        ' No reply is queued: with Check1 on, the run shows no closing message, and Act fails on
        ' any dialog left unanswered.
        Act(AddressOf main.btnProcess.PerformClick)
        Assert.Equal({"A.TXT", "B.TXT"}, FilesOnDisk())
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub ProcessMarksARowRedWhenItsRenameFailsAndGoesOnWithTheNext()
        ' With a.txt gone, its rename fails; b.txt is still renamed, and only b.txt reaches the
        ' undo file.
        File.Delete(folder & "/a.txt")
        Process()
        Assert.Equal({"B.TXT"}, FilesOnDisk())
        Assert.Equal({Color.Red, Color.Gray}, RowColours())
        Assert.Equal({folder & "/b.txt|" & folder & "/B.TXT"}, File.ReadAllLines(UndoFile))
        main.Close()
    End Sub

    <Fact>
    Public Sub UndoRenamesTheFilesOfTheLastRunBackAndDisablesItself()
        Process()
        Undo()
        Assert.Equal({"a.txt", "b.txt"}, FilesOnDisk())
        Assert.Equal({Color.Black, Color.Black}, RowColours())
        Assert.False(main.btnUndo.Enabled)
        ' After the undo the history file is gone, and Undo stays off.
        Assert.False(File.Exists(UndoFile))
        main.Close()
    End Sub

    <Fact>
    Public Sub UndoMarksARowRedWhenItsFileCanNoLongerBeMovedBack()
        Process()
        ' B.TXT is deleted, so only a.txt can be moved back, and row 2 turns red.
        File.Delete(folder & "/B.TXT")
        Undo()
        Assert.Equal({"a.txt"}, FilesOnDisk())
        Assert.Equal({Color.Black, Color.Red}, RowColours())
        main.Close()
    End Sub

    ''' <summary>
    ''' Turns on Update HTML for the .htm files of html and leaves only a.txt in the list.
    ''' </summary>
    Private Sub UpdateLinksIn(ByVal html As String)
        main.CheckBox1.Checked = True
        main.TextBox1.Text = html
        main.TextBox3.Text = "*.htm"
        ' Row 1, b.txt, is removed, so a.txt is the only file renamed.
        main.ListView1.Items(1).Selected = True
        main.Command3.PerformClick()
    End Sub

    <Fact>
    Public Sub UpdateHtmlChangesTheLinksToTheRenamedFilesAndKeepsABackup()
        Dim html As String = NewFolder()
        ' Of the two links, the href files/a.txt should change, while data.txt and the link text
        ' a.txt.old should not; page.txt falls outside the *.htm filter.
        File.WriteAllText(html & "/page.htm", "<a href=""files/a.txt"">a</a>" & vbLf & "<a href=""data.txt"">a.txt.old</a>" & vbLf)
        File.WriteAllText(html & "/page.txt", "files/a.txt" & vbLf)
        UpdateLinksIn(html)
        Process()
        Assert.Equal({"<a href=""files/A.TXT"">a</a>", "<a href=""data.txt"">a.txt.old</a>"}, File.ReadAllLines(html & "/page.htm"))
        ' The .FBRbak copy keeps the page as it was before the run.
        Assert.Equal({"<a href=""files/a.txt"">a</a>", "<a href=""data.txt"">a.txt.old</a>"}, File.ReadAllLines(html & "/page.htm.FBRbak"))
        Assert.Equal("files/a.txt" & vbLf, File.ReadAllText(html & "/page.txt"))
        main.Close()
    End Sub

    <Fact>
    Public Sub UpdateHtmlTakesInSubDirectoriesOnlyWhenAsked()
        Dim html As String = NewFolder()
        Directory.CreateDirectory(html & "/sub/deeper")
        File.WriteAllText(html & "/sub/deeper/page.htm", "a.txt b.txt" & vbLf)
        UpdateLinksIn(html)
        ' With subfolders off, the page two levels down is left as it was, even though a.txt was
        ' renamed.
        main.CheckBox2.Checked = False
        Process()
        Assert.Equal({"a.txt b.txt"}, File.ReadAllLines(html & "/sub/deeper/page.htm"))

        main.CheckBox2.Checked = True
        main.Command4.PerformClick()
        ' The second run has only b.txt in the list and subfolders on, so only b.txt's name
        ' changes in the deep page.
        AddFiles(main, folder & "/b.txt")
        Process()
        Assert.Equal({"a.txt B.TXT"}, File.ReadAllLines(html & "/sub/deeper/page.htm"))
        main.Close()
    End Sub

    ''' <summary>
    ''' The options, HTML settings and "Close when finish" as a user sees them.
    ''' </summary>
    Private Shared Function Options(ByVal m As frmMain) As Object()
        ' Order matters, since before and after are compared element by element.
        Return {m.cmbReplace.SelectedIndex, m.txtReplace.Text, m.txtWith.Text, m.cmbCase.SelectedIndex,
                m.ComboBox1.SelectedIndex, m.TextBox2.Text, m.NumericUpDown1.Value, m.NumericUpDown2.Value,
                m.cmbNumbers.SelectedIndex, m.txtNameText.Text, m.txtStart.Value, m.txtStep.Value,
                m.cmbAdd.SelectedIndex, m.txtAdd.Text,
                m.CheckBox1.Checked, m.TextBox1.Text, m.TextBox3.Text, m.CheckBox2.Checked, m.Check1.Checked}
    End Function

    <Fact>
    Public Sub ExitClosesTheWindowAndTheOptionsComeBackAtTheNextStart()
        ' Every option is set away from its default, so any option that is not saved and restored
        ' shows up as a difference.
        main.cmbReplace.SelectedIndex = 2
        main.txtReplace.Text = "a"
        main.txtWith.Text = "b"
        main.ComboBox1.SelectedIndex = 2
        main.TextBox2.Text = "0"
        main.NumericUpDown1.Value = 4
        main.NumericUpDown2.Value = 2
        main.cmbNumbers.SelectedIndex = 3
        main.txtNameText.Text = "n"
        main.txtStart.Value = 5
        main.txtStep.Value = 3
        main.cmbAdd.SelectedIndex = 1
        main.txtAdd.Text = "_x"
        main.CheckBox1.Checked = True
        main.TextBox1.Text = folder
        main.TextBox3.Text = "*.htm"
        main.CheckBox2.Checked = False
        main.Check1.Checked = True
        Dim before As Object() = Options(main)
        ' Command6 is Exit. No Fresh follows, so the next StartMain reads the settings the closing
        ' window saved.
        main.Command6.PerformClick()
        Assert.True(main.IsDisposed)
        Dim again As frmMain = StartMain()
        Assert.Equal(before, Options(again))
        again.Close()
    End Sub

End Class
