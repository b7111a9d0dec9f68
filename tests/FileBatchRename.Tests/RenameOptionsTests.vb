Imports FileBatchRename

Public Class RenameOptionsTests

    Private ReadOnly main As frmMain

    ' Each test starts with two files in the list and looks at their "Rename To" previews.
    Public Sub New()
        ' A new instance per test, so each test has a fresh folder and window with abcabc.txt and
        ' My File.txt listed.
        Fresh()
        Dim folder As String = NewFolder("abcabc.txt", "My File.txt")
        main = StartMain()
        AddFiles(main, folder & "/abcabc.txt", folder & "/My File.txt")
    End Sub

    Private Sub AssertPreview(ByVal ParamArray expected() As String)
        Assert.Equal(expected, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub RenameOptionsUpdateThePreview()
        ' Replace index 1 changes every b in the name to X; My File.txt has no b and stays as it
        ' is.
        main.cmbReplace.SelectedIndex = 1
        main.txtReplace.Text = "b"
        main.txtWith.Text = "X"
        AssertPreview("aXcaXc.txt", "My File.txt")
        ' Index 2 changes only the first match.
        main.cmbReplace.SelectedIndex = 2
        AssertPreview("aXcabc.txt", "My File.txt")
        ' From the end: the text before the last match stays.
        main.cmbReplace.SelectedIndex = 3
        AssertPreview("abcaXc.txt", "My File.txt")
        main.cmbReplace.SelectedIndex = 0

        main.cmbCase.SelectedIndex = 1
        AssertPreview("ABCABC.TXT", "MY FILE.TXT")
        main.cmbCase.SelectedIndex = 2
        AssertPreview("abcabc.txt", "my file.txt")
        ' Index 3 capitalises the first letter of each word and of the extension.
        main.cmbCase.SelectedIndex = 3
        AssertPreview("Abcabc.Txt", "My File.Txt")
        main.cmbCase.SelectedIndex = 0

        ' Padding with 0 to width 8 gives abcabc, which has 6 characters, 2 zeros, and My File,
        ' which has 7, 1 zero. Index 1 pads on the left and 2 on the right, and with
        ' NumericUpDown2 at 1 the part before the dot is padded.
        main.ComboBox1.SelectedIndex = 1
        main.TextBox2.Text = "0"
        main.NumericUpDown1.Value = 8
        main.NumericUpDown2.Value = 1
        AssertPreview("00abcabc.txt", "0My File.txt")
        main.ComboBox1.SelectedIndex = 2
        AssertPreview("abcabc00.txt", "My File0.txt")
        main.ComboBox1.SelectedIndex = 0

        ' Numbers 9 and 11 are zero-filled to the width of start + step * rows, 9 + 2 * 2 = 13.
        main.txtNameText.Text = "pic"
        main.txtStart.Value = 9
        main.txtStep.Value = 2
        main.cmbNumbers.SelectedIndex = 1
        AssertPreview("pic09.txt", "pic11.txt")
        main.cmbNumbers.SelectedIndex = 2
        AssertPreview("09pic.txt", "11pic.txt")
        ' Indexes 3 and 4 repeat 1 and 2 without zero-fill.
        main.cmbNumbers.SelectedIndex = 3
        AssertPreview("pic9.txt", "pic11.txt")
        main.cmbNumbers.SelectedIndex = 4
        AssertPreview("9pic.txt", "11pic.txt")
        main.cmbNumbers.SelectedIndex = 0

        main.txtAdd.Text = "_x"
        ' Index 1 adds after the whole name, extension included; index 2 adds in front.
        main.cmbAdd.SelectedIndex = 1
        AssertPreview("abcabc.txt_x", "My File.txt_x")
        main.cmbAdd.SelectedIndex = 2
        AssertPreview("_xabcabc.txt", "_xMy File.txt")
        main.Close()
    End Sub

    <Fact>
    Public Sub PaddingPastTheLastDotPadsTheLastPortionAndALongPadTextNeverOvershoots()
        main.TextBox2.Text = "xy"
        main.NumericUpDown1.Value = 6
        main.NumericUpDown2.Value = 5
        main.ComboBox1.SelectedIndex = 1
        ' txt has 3 characters, so 3 pad characters reach width 6: xxy on the left and xyx on the
        ' right, never more than 3.
        AssertPreview("abcabc.xxytxt", "My File.xxytxt")
        main.ComboBox1.SelectedIndex = 2
        AssertPreview("abcabc.txtxyx", "My File.txtxyx")
        main.Close()
    End Sub

    <Fact>
    Public Sub ACharacterThatNoFileNameMayHoldIsRemovedWithTheErrorMarkShown()
        main.cmbAdd.SelectedIndex = 1
        main.txtAdd.Text = "a:b"
        ' The colon is removed from the box itself, and an error mark is set on it.
        Assert.Equal("ab", main.txtAdd.Text)
        Assert.NotEqual("", main.ErrorProvider1.GetError(main.txtAdd))
        AssertPreview("abcabc.txtab", "My File.txtab")
        main.txtAdd.Text = "c"
        ' Valid text clears the mark.
        Assert.Equal("", main.ErrorProvider1.GetError(main.txtAdd))
        main.Close()
    End Sub

End Class
