' Batch-renames files picked into a list. Rows come from a file dialog or a folder, each row's new
' name is recomputed by NewOnlyName whenever an option changes, and btnProcess renames the files
' in list order. NewOnlyName applies its steps in a fixed order: text replace, case change,
' padding of one dot-separated portion, numbering, then added text, each chosen by a combo box
' index. Each rename is appended as a "source|target" line to an undo file, which btnUndo reads
' back to move files to their old names; that file is deleted at the start of each run. HTML files
' under a chosen folder can also have links to the old names rewritten, and all options are
' restored on load and saved with SaveSetting on close.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmMain

    ''' <summary>
    ''' Set while Preview runs; a Preview call that arrives while it is set returns at once.
    ''' </summary>
    Dim gblnIgnoreEvent As Boolean
    ''' <summary>
    ''' Set during btnProcess_Click. Its loop calls Application.DoEvents, so without this flag a
    ''' second click could start another run over the same rows.
    ''' </summary>
    Dim gblnProcessing As Boolean

    Public Sub New()
        MyBase.New()
        ' Visual styles are turned on before InitializeComponent creates the controls, so the
        ' controls are drawn with them.
        Application.EnableVisualStyles()
        Application.DoEvents()
        InitializeComponent()
    End Sub

    Private Sub cmbAdd_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAdd.SelectedIndexChanged
        ' The text test relies on index 0 of every option combo being "<N/A>", as filled in
        ' frmMain_Load. Greying only affects the inputs; NewOnlyName decides by SelectedIndex.
        If cmbAdd.Text = "<N/A>" Then
            txtAdd.Enabled = False
            Label3.Enabled = False
        Else
            txtAdd.Enabled = True
            Label3.Enabled = True
        End If
        Preview()
    End Sub

    Private Sub cmbNumbers_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNumbers.SelectedIndexChanged
        If cmbNumbers.Text = "<N/A>" Then
            Label4.Enabled = False
            Label6.Enabled = False
            Label7.Enabled = False
            txtNameText.Enabled = False
            txtStart.Enabled = False
            txtStep.Enabled = False
        Else
            Label4.Enabled = True
            Label6.Enabled = True
            Label7.Enabled = True
            txtNameText.Enabled = True
            txtStart.Enabled = True
            txtStep.Enabled = True
        End If
        Preview()
    End Sub

    Private Sub cmbReplace_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbReplace.SelectedIndexChanged
        If cmbReplace.Text = "<N/A>" Then
            Label1.Enabled = False
            Label2.Enabled = False
            txtReplace.Enabled = False
            txtWith.Enabled = False
        Else
            Label1.Enabled = True
            Label2.Enabled = True
            txtReplace.Enabled = True
            txtWith.Enabled = True
        End If
        Preview()
    End Sub


    ''' <summary>
    ''' Pads one dot-separated portion of strIn to intLen characters and returns the whole name with
    ''' that portion replaced. The first loop walks to segment number intPortion: intSP is its
    ''' 1-based start and intDotPos the index just before the next dot. For "ab.cd.txt", portion 2
    ''' gives intSP 4 and length 2, so "cd"; portion 3 or higher gives "txt". intPortion must be at
    ''' least 1, since with 0 the loop is skipped and Mid gets a start of 0.
    ''' </summary>
    Private Function MyPad(ByVal strIn As String, ByVal strPad As String, ByVal intLen As Integer, ByVal intPortion As Integer, ByVal Lead As Integer) As String
        Dim intLen1 As Integer
        Dim i, intSP, intDotPos, intLenPortion As Integer
        Dim strHead, strTail, strPart As String

        intSP = 0
        intDotPos = -1

        For i = 1 To intPortion
            intSP = intDotPos + 2
            intDotPos = InStr(intSP, strIn, ".", CompareMethod.Text) - 1
            ' A value below 1 means no dot from intSP onward (InStr gave 0), or a dot in the very
            ' first position. In either case the segment runs to the end of the string.
            If intDotPos < 1 Then
                If intSP > 1 Then
                    intLenPortion = Len(strIn) - intSP + 1
                Else
                    intLenPortion = Len(strIn)
                End If
                Exit For
            Else
                intLenPortion = intDotPos - intSP + 1
            End If
        Next
        ' strHead keeps everything before the segment, including its dot, and strTail everything
        ' after it, so only the segment changes.
        strPart = Mid(strIn, intSP, intLenPortion)
        strHead = Mid(strIn, 1, intSP - 1)
        strTail = Mid(strIn, intSP + intLenPortion)
        ' Characters still missing. Zero or less means the segment is already long enough; it is
        ' left as is and never cut.
        intLen1 = intLen - Len(strPart)

        ' Each pass adds at most the missing count, taken from the start of strPad. For segment
        ' "7", intLen 3 and pad "0", the passes give "07" and then "007". With pad "ab", the first
        ' pass gives "ab7" and the second adds nothing. An empty pad adds nothing.
        For i = 1 To intLen1
            ' Lead is ComboBox1's index: 1 puts the pad in front of the segment, and 2 puts it
            ' after.
            If Lead = 1 Then
                strPart = Mid(strPad, 1, intLen - Len(strPart)) & strPart
            Else
                strPart = strPart & Mid(strPad, 1, intLen - Len(strPart))
            End If
        Next

        Return strHead & strPart & strTail
    End Function

    ''' <summary>
    ''' Builds the new bare name, extension included, for one row; numbers is that row's counter.
    ''' Each Select Case index matches the order in which frmMain_Load adds items to that combo, so
    ''' reordering those items changes what each case does.
    ''' </summary>
    Private Function NewOnlyName(ByVal filenamein As String, ByVal numbers As Decimal) As String
        Dim filenameonlyName As String
        Dim intLen As Integer
        Dim ipos As Integer
        filenameonlyName = OnlyFileName(filenamein)

        Select Case cmbReplace.SelectedIndex
            Case 1
                ' Replaces every match, ignoring case.
                filenameonlyName = Replace(filenameonlyName, txtReplace.Text, txtWith.Text, , , CompareMethod.Text)
            Case 2
                ' A count of 1 replaces only the first match from the left.
                filenameonlyName = Replace(filenameonlyName, txtReplace.Text, txtWith.Text, , 1, CompareMethod.Text)
            Case 3
                ' Replace with a start position returns only the text from that position onward,
                ' so the part before the last match is joined back from Left.
                ipos = InStrRev(filenameonlyName, txtReplace.Text, -1, CompareMethod.Text)
                If ipos > 0 Then
                    filenameonlyName = Microsoft.VisualBasic.Left(filenameonlyName, ipos - 1) + Replace(filenameonlyName, txtReplace.Text, txtWith.Text, ipos, 1, CompareMethod.Text)
                End If
        End Select


        Select Case cmbCase.SelectedIndex
            Case 1
                filenameonlyName = filenameonlyName.ToUpper
            Case 2
                filenameonlyName = filenameonlyName.ToLower
            Case 3
                ' ProperCase capitalises the first letter of each word and lowercases the rest, so
                ' "my FILE.txt" becomes "My File.txt".
                filenameonlyName = StrConv(filenameonlyName, VbStrConv.ProperCase)
        End Select

        If ComboBox1.SelectedIndex > 0 Then
            ' Padding acts on the full bare name including the extension, so portion 1 of "7.jpg"
            ' is "7" and portion 2 is "jpg".
            filenameonlyName = MyPad(filenameonlyName, TextBox2.Text, CType(NumericUpDown1.Value, Integer), CType(NumericUpDown2.Value, Integer), ComboBox1.SelectedIndex)
        End If

        If cmbNumbers.SelectedIndex <> 0 Then
            ' The zero-fill width is the digit count of the number one step past the last row.
            ' Start 1, step 1 and 120 rows give 121, which is width 3, so row 5 becomes "005".
            ' Only cases 1 and 2 below use it.
            intLen = Len(CStr(Val(txtStart.Text) + Val(txtStep.Text) * ListView1.Items.Count))
        End If

        ' Every numbering choice replaces the whole name with the fixed text and the number,
        ' keeping only the current extension. The replace, case and padding steps above therefore
        ' show only through that extension, for example ".JPG" after uppercasing.
        Select Case cmbNumbers.SelectedIndex
            Case 1
                filenameonlyName = txtNameText.Text & VB6.Format(numbers, New String("0", intLen)) & OnlyFileExt(filenameonlyName)
            Case 2
                filenameonlyName = VB6.Format(numbers, New String("0", intLen)) & txtNameText.Text & OnlyFileExt(filenameonlyName)
            Case 3
                ' Cases 3 and 4 write the number without zero fill.
                filenameonlyName = txtNameText.Text & CStr(numbers) & OnlyFileExt(filenameonlyName)
            Case 4
                filenameonlyName = CStr(numbers) & txtNameText.Text & OnlyFileExt(filenameonlyName)
        End Select

        ' Added text also goes after the extension, so "a.txt" with "_x" added at the end gives
        ' "a.txt_x".
        Select Case cmbAdd.SelectedIndex
            Case 1
                filenameonlyName = filenameonlyName & txtAdd.Text
            Case 2
                filenameonlyName = txtAdd.Text & filenameonlyName
        End Select

        Return filenameonlyName
    End Function

    'currently it replaces the HTMLFile links with the new file name so that the shortcut names are updated.
    Private Sub ModifyHTMLLink(ByVal htmlFile As String, ByVal oldFileName As String, ByVal newFileName As String)
        ' Rewrites one HTML file in place, line by line, reading from a backup copy of it.
        Dim hasError As Boolean
        Dim oldFileNo As Integer
        Dim newFileNo As Integer
        Dim linein As String
        Try

            ' The file is first copied to a ".FBRbak" file beside it, and that copy is what gets
            ' read. If the copy fails, nothing else is done.
            FileCopy(htmlFile, htmlFile & ".FBRbak")
            Try
                oldFileNo = FreeFile()
                FileOpen(oldFileNo, htmlFile & ".FBRbak", OpenMode.Input, OpenAccess.Read, OpenShare.Default, -1)
                Try
                    newFileNo = FreeFile()
                    ' Opening for Output empties the original file, so from here on its content
                    ' exists only in the backup until the lines are written back.
                    FileOpen(newFileNo, htmlFile, OpenMode.Output, OpenAccess.Write, OpenShare.Default, -1)

                    ' A failed read or write sets hasError and ends the loop; the backup still
                    ' holds the whole original.
                    Do While (Not (EOF(oldFileNo)) And Not (hasError)) 'read file to end and no error
                        Try
                            linein = LineInput(oldFileNo)
                            ' Only the bare file names are swapped, in every occurrence and
                            ' without regard to case, so links with any path prefix are changed.
                            ' The name must stand whole: after a path separator, quote, "=", "(",
                            ' ">" or space, and before a quote, "?", "#", ")", "<", ">" or space, so
                            ' "data.txt" or "a.txt.old" are not taken for "a.txt".
                            linein = Regex.Replace(linein, "(?<=^|[\s/\\""'=(>])" & Regex.Escape(OnlyFileName(oldFileName)) & "(?=$|[\s""'?#)<>])", Function(m) OnlyFileName(newFileName), RegexOptions.IgnoreCase)
                        Catch exp As Exception
                            hasError = True
                            linein = "" 'line may be too long to read
                        End Try

                        Try
                            PrintLine(newFileNo, linein)
                        Catch exp As Exception
                            hasError = True 'disk full?
                        End Try
                    Loop
                Catch exp As Exception
                    MsgBox("Unable to open target file")
                Finally
                    FileClose(newFileNo)
                End Try

            Catch exp As Exception
                MsgBox("Unable to open source file")
            Finally
                FileClose(oldFileNo)
            End Try
        Catch exp As Exception
            MsgBox("Unable to make backup file")
        End Try
    End Sub

    ''' <summary>
    ''' Runs ModifyHTMLLink on every file in htmlPath that matches any of the ";"-separated patterns
    ''' in TextBox3. For example, "*.htm;*.html;*.asp" gives three Dir listings.
    ''' </summary>
    Private Sub UpdateHtml(ByVal htmlPath As String, ByVal oldFileName As String, ByVal newFileName As String)
        Dim strHTML As String
        Dim arrHTMLSplit() As String
        Dim intArr As Integer

        ' File names are joined straight onto htmlPath, so it must end in a backslash; folders
        ' from GetDirectories come without one.
        If Microsoft.VisualBasic.Right(htmlPath, 1) <> "\" Then htmlPath = htmlPath & "\"

        arrHTMLSplit = Split(TextBox3.Text, ";")

        For intArr = LBound(arrHTMLSplit) To UBound(arrHTMLSplit)
            strHTML = Dir(htmlPath & arrHTMLSplit(intArr)) 'filespec
            ' Dir() with no argument continues the listing begun by the last Dir(pattern), and
            ' returns an empty string when the listing is done.
            Do Until strHTML = ""
                ModifyHTMLLink(htmlPath & strHTML, oldFileName, newFileName)
                strHTML = Dir()
            Loop
        Next intArr

        ' Sub-directories, at any depth, are taken only after the listing above is done.
        If CheckBox2.Checked Then
            ' The recursion has to wait until the Dir loops finish, because each nested call
            ' starts its own Dir(pattern) listing, after which the outer listing could not be
            ' resumed.
            For Each strSubDir As String In IO.Directory.GetDirectories(htmlPath)
                UpdateHtml(strSubDir, oldFileName, newFileName)
            Next strSubDir
        End If
    End Sub

    ''' <summary>
    ''' Appends one "source|target" line per rename to the undo file, one folder above
    ''' Application.UserAppDataPath. "|" cannot occur in a Windows path, so btnUndo_Click can split
    ''' on it. The file is opened and closed on every call, so entries reach the disk even if a run
    ''' stops part way.
    ''' </summary>
    Private Sub WriteHistory(ByVal sourcePathName As String, ByVal targetPathName As String)
        Dim undoFilePath As String
        undoFilePath = Application.UserAppDataPath & "\..\FBRUndo.txt"

        btnUndo.Enabled = True

        ' Creating UserAppDataPath also creates its parent folder, which is where the undo file
        ' lives.
        If Not IO.Directory.Exists(Application.UserAppDataPath) Then IO.Directory.CreateDirectory(Application.UserAppDataPath)

        Dim historyFile As System.IO.FileStream
        Dim historyWriter As System.IO.StreamWriter
        Try
            ' Append mode creates the file when it is missing.
            historyFile = New FileStream(undoFilePath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite)
            historyWriter = New StreamWriter(historyFile)
            historyWriter.WriteLine(sourcePathName + "|" + targetPathName)
            historyWriter.Close()
            btnUndo.Enabled = True
        Catch exp As Exception
            MsgBox("Unable to write history file", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes column 1 of every row from the current options, numbering rows in list order from
    ''' txtStart by txtStep. Start 1 and step 2 give 1, 3, 5.
    ''' </summary>
    Private Sub Preview()
        If gblnIgnoreEvent Then Exit Sub
        gblnIgnoreEvent = True
        Dim numbers As Decimal
        Dim filenameDest As String
        Dim i As Integer
        numbers = txtStart.Value
        For i = 0 To ListView1.Items.Count - 1
            filenameDest = NewOnlyName(ListView1.Items.Item(i).Text, numbers)
            ListView1.Items.Item(i).SubItems(1).Text = filenameDest
            numbers = numbers + txtStep.Value
        Next
        DispButton()
        gblnIgnoreEvent = False
    End Sub

    ''' <summary>
    ''' Renames every listed file in list order. The new name is computed again here rather than
    ''' read from the preview column. A row turns grey when done, or red when its rename throws, and
    ''' the loop then goes on with the next row.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnProcess.Click
        Dim numbers As Decimal
        Dim filenameSrc, filenameDest As String
        Dim i As Integer

        If gblnProcessing Then Exit Sub
        gblnProcessing = True

        SSTab1.SelectedIndex = 0 'For CleanUp, the undo file is deleted as soon as process starts.

        CleanUp() 'clean up undo

        numbers = txtStart.Value
        For i = 0 To ListView1.Items.Count - 1
            Try
                ListView1.Items(i).EnsureVisible()

                filenameSrc = ListView1.Items.Item(i).Text
                filenameDest = Me.OnlyPath(ListView1.Items.Item(i).Text) & Me.NewOnlyName(ListView1.Items.Item(i).Text, numbers)
                ' History is written only after Rename returns, so the undo file lists only
                ' renames that happened.
                Rename(filenameSrc, filenameDest)
                WriteHistory(filenameSrc, filenameDest)

                If CheckBox1.Checked Then
                    ' Full source and target paths are passed; ModifyHTMLLink matches only their
                    ' bare names.
                    UpdateHtml(TextBox1.Text, filenameSrc, filenameDest)
                End If
                ListView1.Items(i).ForeColor = Drawing.Color.Gray
                numbers = numbers + txtStep.Value
                ' Lets the list repaint between files.
                Application.DoEvents()
            Catch exp As Exception
                ListView1.Items(i).ForeColor = Drawing.Color.Red

            End Try
        Next
        btnProcess.Enabled = False 'avoid enter key trigger process again
        If Check1.CheckState = CheckState.Checked Then
            Me.Close()
        Else
            MessageBox.Show("Batch rename completed.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        gblnProcessing = False
    End Sub

    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the stored ProductID and passes it to CheckSN1, then CheckSN2. If either returns
    ''' False, gblnProductID is cleared and frmProductID is shown modally, and UnloadAllForms is
    ''' called if gblnAgree is then False. The add handlers test gblnProductID before capping the
    ''' list at 100 rows.
    ''' </summary>
    Private Function MainLoad() As Boolean
        Dim strTemp As String
        Dim f, f2 As frmProductID
        strTemp = GetSetting(Application.ProductName, "Settings", "ProductID")
        If Not CheckSN1(strTemp) Then
            gblnProductID = False
            f = New frmProductID()
            f.ShowDialog()
            If Not gblnAgree Then UnloadAllForms()
        Else
            strTemp = GetSetting(Application.ProductName, "Settings", "ProductID")
            If Not CheckSN2(strTemp) Then
                gblnProductID = False
                f2 = New frmProductID()
                f2.ShowDialog()
                If Not gblnAgree Then UnloadAllForms()
            Else
                gblnProductID = True
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Restores the window position and the option values saved by frmMain_Closed. Each combo's
    ''' items are added before its stored SelectedIndex is set, in the order NewOnlyName's Select
    ''' Case expects.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Not MainLoad() Then End

        Me.Text = "Mirara " & Application.ProductName

        ' Position is stored in twips and converted to pixels. The default of 1000 twips is about
        ' 67 pixels at 96 DPI.
        Me.Left = CInt(VB6.TwipsToPixelsX(CSng(GetSetting(Application.ProductName, "Settings", "MainLeft", "1000"))))
        Me.Top = CInt(VB6.TwipsToPixelsY(CSng(GetSetting(Application.ProductName, "Settings", "MainTop", "1000"))))
        ' Check boxes are stored as "-1" or "0", and any stored value other than "0" counts as
        ' checked.
        Check1.Checked = GetSetting(Application.ProductName, "Settings", "Close", "0") <> "0"
        CheckBox1.Checked = GetSetting(Application.ProductName, "UserData", "UpdateHTML", "0") <> "0"
        TextBox1.Text = GetSetting(Application.ProductName, "UserData", "HTMLPath", "")
        TextBox3.Text = GetSetting(Application.ProductName, "UserData", "HTMLFiles", "*.htm;*.html;*.asp")
        CheckBox2.Checked = GetSetting(Application.ProductName, "UserData", "HTMLSubDir", "-1") <> "0"

        txtReplace.Text = GetSetting(Application.ProductName, "UserData", "txtReplace", "")
        txtWith.Text = GetSetting(Application.ProductName, "UserData", "txtWith", "")
        cmbReplace.Items.Add("<N/A>")
        cmbReplace.Items.Add("Anywhere within the file name")
        cmbReplace.Items.Add("1st match from the beginning of the file name")
        cmbReplace.Items.Add("1st match from the end of the file name")
        ' Setting SelectedIndex raises SelectedIndexChanged, which runs Preview. The stored value
        ' must be a valid index for the items just added, or the assignment throws.
        cmbReplace.SelectedIndex = GetSetting(Application.ProductName, "UserData", "ReplaceIndex", "0")

        cmbCase.Items.Add("<N/A>")
        cmbCase.Items.Add("Make the file name UPPERCASE")
        cmbCase.Items.Add("Make the file name lowercase")
        cmbCase.Items.Add("Make the first letter of every word Uppercase")
        cmbCase.SelectedIndex = GetSetting(Application.ProductName, "UserData", "CaseIndex", "0")

        cmbAdd.Items.Add("<N/A>")
        cmbAdd.Items.Add("Add to end")
        cmbAdd.Items.Add("Add to beginning")
        cmbAdd.SelectedIndex = GetSetting(Application.ProductName, "UserData", "AddIndex", "0")
        txtAdd.Text = GetSetting(Application.ProductName, "UserData", "txtAdd", "")

        cmbNumbers.Items.Add("<N/A>")
        cmbNumbers.Items.Add("nameNNN.ext")
        cmbNumbers.Items.Add("NNNname.ext")
        cmbNumbers.Items.Add("nameN.ext")
        cmbNumbers.Items.Add("Nname.ext")
        cmbNumbers.SelectedIndex = GetSetting(Application.ProductName, "UserData", "NumbersIndex", "0")

        ComboBox1.Items.Add("<N/A>")
        ComboBox1.Items.Add("Add leading padding to the front")
        ComboBox1.Items.Add("Add padding to then end")
        ComboBox1.SelectedIndex = GetSetting(Application.ProductName, "UserData", "PaddingIndex", "0")
        TextBox2.Text = GetSetting(Application.ProductName, "UserData", "PaddingString", "")
        NumericUpDown1.Value = CInt(GetSetting(Application.ProductName, "UserData", "PaddingLength", "0"))
        NumericUpDown2.Value = CInt(GetSetting(Application.ProductName, "UserData", "PaddingPortion", "1"))

        txtNameText.Text = GetSetting(Application.ProductName, "UserData", "txtNameText", "")
        ' Option Strict Off converts the stored string to Decimal. The NumericUpDown throws if the
        ' value lies outside its Minimum and Maximum.
        txtStart.Value = GetSetting(Application.ProductName, "UserData", "txtStart", "1")
        txtStep.Value = GetSetting(Application.ProductName, "UserData", "txtStep", "1")


        SSTab1.SelectedIndex = 0

        ' Undo is offered at start only when an undo file from an earlier run exists.
        btnUndo.Enabled = IsUndoExists()
    End Sub

    Private Function IsUndoExists() As Boolean
        If IO.Directory.Exists(Application.UserAppDataPath) AndAlso _
           IO.File.Exists(Application.UserAppDataPath & "\..\FBRUndo.txt") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes the undo file so the next history holds only the coming run, then disables Undo. If
    ''' the delete fails, the message is shown and the Undo button keeps its state.
    ''' </summary>
    Private Sub CleanUp()
        Try
            If IO.Directory.Exists(Application.UserAppDataPath) AndAlso _
               IO.File.Exists(Application.UserAppDataPath & "\..\FBRUndo.txt") Then
                IO.File.Delete(Application.UserAppDataPath & "\..\FBRUndo.txt")
            End If
            btnUndo.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Saves every option for frmMain_Load. Position is skipped while minimized, since Windows then
    ''' reports a position far off screen.
    ''' </summary>
    Private Sub frmMain_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        If Not Me.WindowState = FormWindowState.Minimized Then
            SaveSetting(Application.ProductName, "Settings", "MainLeft", CStr(VB6.PixelsToTwipsX(Me.Left)))
            SaveSetting(Application.ProductName, "Settings", "MainTop", CStr(VB6.PixelsToTwipsY(Me.Top)))
        End If
        SaveSetting(Application.ProductName, "Settings", "Close", CStr(IIf(Check1.Checked, "-1", "0")))
        SaveSetting(Application.ProductName, "UserData", "HTMLPath", TextBox1.Text)
        SaveSetting(Application.ProductName, "UserData", "HTMLFiles", TextBox3.Text)
        SaveSetting(Application.ProductName, "UserData", "HTMLSubDir", CStr(IIf(CheckBox2.Checked, "-1", "0")))
        SaveSetting(Application.ProductName, "UserData", "UpdateHTML", CStr(IIf(CheckBox1.Checked, "-1", "0")))

        SaveSetting(Application.ProductName, "UserData", "txtReplace", txtReplace.Text)
        SaveSetting(Application.ProductName, "UserData", "txtWith", txtWith.Text)
        SaveSetting(Application.ProductName, "UserData", "ReplaceIndex", CStr(cmbReplace.SelectedIndex))
        SaveSetting(Application.ProductName, "UserData", "CaseIndex", CStr(cmbCase.SelectedIndex))
        SaveSetting(Application.ProductName, "UserData", "AddIndex", CStr(cmbAdd.SelectedIndex))
        SaveSetting(Application.ProductName, "UserData", "txtAdd", txtAdd.Text)
        SaveSetting(Application.ProductName, "UserData", "NumbersIndex", CStr(cmbNumbers.SelectedIndex))
        SaveSetting(Application.ProductName, "UserData", "txtNameText", txtNameText.Text)
        SaveSetting(Application.ProductName, "UserData", "txtStart", CStr(Val(txtStart.Text)))
        SaveSetting(Application.ProductName, "UserData", "txtStep", CStr(Val(txtStep.Text)))

        SaveSetting(Application.ProductName, "UserData", "PaddingIndex", ComboBox1.SelectedIndex.ToString)
        SaveSetting(Application.ProductName, "UserData", "PaddingString", TextBox2.Text)
        SaveSetting(Application.ProductName, "UserData", "PaddingLength", NumericUpDown1.Value.ToString)
        SaveSetting(Application.ProductName, "UserData", "PaddingPortion", NumericUpDown2.Value.ToString)
    End Sub

    ''' <summary>
    ''' The extension with its dot, or "" when the name has no dot.
    ''' </summary>
    Private Function OnlyFileExt(ByRef strIn As String) As String
        Dim i As Integer
        i = InStrRev(strIn, ".", , CompareMethod.Text)
        If i = 0 Then Return ""
        Return Mid(strIn, i)
    End Function

    ''' <summary>
    ''' Returns the text after the last "/" if there is one, otherwise after the last "\". With
    ''' neither, InStrRev gives 0 and the whole string is returned. "C:\a\b.txt" gives "b.txt".
    ''' </summary>
    Private Function OnlyFileName(ByRef strIn As String) As String
        Dim i As Integer
        i = InStrRev(strIn, "/", , CompareMethod.Text)
        If i > 0 Then
            Return Mid(strIn, i + 1)
        Else
            Return Mid(strIn, InStrRev(strIn, "\", , CompareMethod.Text) + 1)
        End If
    End Function

    ''' <summary>
    ''' Returns the folder part up to and including the last separator, for example "C:\a\" for
    ''' "C:\a\b.txt", or "" when there is no separator. OnlyPath followed by a bare name therefore
    ''' rebuilds a full path.
    ''' </summary>
    Private Function OnlyPath(ByRef strIn As String) As String
        Dim i As Integer
        i = InStrRev(strIn, "/", , CompareMethod.Text)
        If i > 0 Then
            Return Mid(strIn, 1, i)
        Else
            Return Mid(strIn, 1, InStrRev(strIn, "\", , CompareMethod.Text))
        End If
    End Function

    ''' <summary>
    ''' Selects all text on entry so typing replaces it; the three handlers below do the same for
    ''' their boxes.
    ''' </summary>
    Private Sub txtAdd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAdd.Enter
        txtAdd.SelectionStart = 0
        txtAdd.SelectionLength = Len(txtAdd.Text)
    End Sub

    Private Sub txtNameText_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNameText.Enter
        txtNameText.SelectionStart = 0
        txtNameText.SelectionLength = Len(txtNameText.Text)
    End Sub

    Private Sub txtReplace_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReplace.Enter
        txtReplace.SelectionStart = 0
        txtReplace.SelectionLength = Len(txtReplace.Text)
    End Sub

    Private Sub txtWith_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWith.Enter
        txtWith.SelectionStart = 0
        txtWith.SelectionLength = Len(txtWith.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim f As New frmAbout()
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Greys the padding inputs while padding is set to "&lt;N/A&gt;".
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "<N/A>" Then
            Label10.Enabled = False
            Label11.Enabled = False
            Label13.Enabled = False
            Label14.Enabled = False
            TextBox2.Enabled = False
            NumericUpDown1.Enabled = False
            NumericUpDown2.Enabled = False
        Else
            Label10.Enabled = True
            Label11.Enabled = True
            Label13.Enabled = True
            Label14.Enabled = True
            TextBox2.Enabled = True
            NumericUpDown1.Enabled = True
            NumericUpDown2.Enabled = True
        End If
        Preview()


    End Sub

    ''' <summary>
    ''' Adds the files picked in OpenFileDialog1 in the order the dialog returns them.
    ''' </summary>
    Private Sub Command1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim i As Integer
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            For i = LBound(OpenFileDialog1.FileNames) To UBound(OpenFileDialog1.FileNames)
                Dim itm As ListViewItem = ListView1.Items.Add(OpenFileDialog1.FileNames(i))
                ' Each new row is previewed at once. The limit for unregistered copies is checked
                ' after each add, and the row past it is taken out again.
                itm.SubItems.Add(NewOnlyName(itm.Text, DBInt(txtStart.Text) + itm.Index * DBInt(txtStep.Text)))
                If Not gblnProductID AndAlso ListView1.Items.Count > 100 Then
                    itm.Remove()
                    MessageBox.Show("This demo program limits to 100 files. Please register to remove the limit. Thank you.", "Welcome to FileBatchRename", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit For
                End If


            Next
        End If
        ' The whole list is previewed again, since the numbers and their zero-fill width depend on
        ' each row's position and the row count.
        Preview()
    End Sub

    ''' <summary>
    ''' Moves each selected row up one place by swapping its path with the row above, and moves the
    ''' selection with it. Going from the top down lets a selected block move as one: with rows 2
    ''' and 3 selected, row 2 swaps with 1, then row 3 with 2, leaving 1 and 2 selected. Row 0 is
    ''' never moved.
    ''' </summary>
    Private Sub cmdUp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        Dim i As Integer
        Dim itm As ListViewItem
        Dim newText As String
        For i = 1 To ListView1.Items.Count - 1
            If ListView1.Items(i).Selected Then
                newText = ListView1.Items(i).Text
                itm = ListView1.Items(i)
                itm.Text = ListView1.Items(i - 1).Text
                ' Only the path text is swapped. Both preview cells are recomputed, and Preview
                ' then renumbers all rows.
                itm.SubItems(1).Text = NewOnlyName(itm.Text, DBInt(txtStart.Text) + itm.Index * DBInt(txtStep.Text))
                itm.Selected = False
                itm = ListView1.Items(i - 1)
                itm.Text = newText
                itm.SubItems(1).Text = NewOnlyName(itm.Text, DBInt(txtStart.Text) + itm.Index * DBInt(txtStep.Text))
                itm.Selected = True
            End If
        Next
        Preview()
    End Sub

    ''' <summary>
    ''' Works like cmdUp_Click_1 in reverse: walking from the bottom up lets a selected block move
    ''' down as one, and the last row stays in place.
    ''' </summary>
    Private Sub cmdDown_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        Dim i As Integer
        Dim itm As ListViewItem
        Dim newText As String
        For i = ListView1.Items.Count - 2 To 0 Step -1
            If ListView1.Items(i).Selected Then
                newText = ListView1.Items(i + 1).Text
                ListView1.Items(i + 1).Text = ListView1.Items(i).Text
                ListView1.Items(i).Text = newText
                itm = ListView1.Items(i)
                itm.SubItems(1).Text = NewOnlyName(itm.Text, DBInt(txtStart.Text) + itm.Index * DBInt(txtStep.Text))
                itm.Selected = False
                itm = ListView1.Items(i + 1)
                itm.SubItems(1).Text = NewOnlyName(itm.Text, DBInt(txtStart.Text) + itm.Index * DBInt(txtStep.Text))
                itm.Selected = True
            End If
        Next
        Preview()
    End Sub

    ''' <summary>
    ''' Removes selected rows from the end backwards, so a removal does not shift the indexes still
    ''' to be visited.
    ''' </summary>
    Private Sub Command3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Dim i As Integer
        For i = ListView1.Items.Count - 1 To 0 Step -1
            If ListView1.Items(i).Selected Then
                ListView1.Items.Item(i).Remove()
            End If
        Next
        Preview()
    End Sub

    ''' <summary>
    ''' Process can be clicked only while the list has rows.
    ''' </summary>
    Private Sub DispButton()
        If ListView1.Items.Count > 0 Then
            btnProcess.Enabled = True
        Else
            btnProcess.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' An empty list needs no Preview, only the button state.
    ''' </summary>
    Private Sub Command4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        ListView1.Items.Clear()
        DispButton()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The HTML folder, file patterns and sub-folder option apply only while link updating is on.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TextBox1.Enabled = CheckBox1.Checked
        TextBox3.Enabled = CheckBox1.Checked
        CheckBox2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub _SSTab1_TabPage0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _SSTab1_TabPage0.Click

    End Sub

    ''' <summary>
    ''' Adds the files directly inside the chosen folder; GetFiles here does not look into
    ''' sub-folders. The same 100-row cap as in Command1_Click_1 applies.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog1.Description = "Add all files under the selected directory."
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each foundFile As String In IO.Directory.GetFiles(FolderBrowserDialog1.SelectedPath)

                Dim itm As ListViewItem = ListView1.Items.Add(foundFile)
                itm.SubItems.Add(NewOnlyName(foundFile, DBInt(txtStart.Text) + itm.Index * DBInt(txtStep.Text)))
                If Not gblnProductID AndAlso ListView1.Items.Count > 100 Then
                    itm.Remove()
                    MessageBox.Show("This demo program limits to 100 files. Please register to remove the limit. Thank you.", "Welcome to FileBatchRename", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit For
                End If

            Next foundFile
        End If
        Preview()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Picks the root folder for HTML link updates, starting from the one already entered.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As New FolderBrowserDialog()
        f.SelectedPath = TextBox1.Text
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = f.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Moves every file in the undo file back from its target path to its source path, in the order
    ''' recorded. The list then shows the source paths, black when a move worked and red when it
    ''' failed.
    ''' </summary>
    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        If IsUndoExists() Then
            SSTab1.SelectedIndex = 0 'For Undo, display Preview Tab

            Dim undoFilePath As String
            Dim historyFile As System.IO.FileStream
            Dim historyReader As System.IO.StreamReader
            Dim lineIn As String
            Dim totalLine As Integer
            Dim linesplit() As String
            Dim itm As ListViewItem
            undoFilePath = Application.UserAppDataPath & "\..\FBRUndo.txt"

            historyFile = New FileStream(undoFilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            historyReader = New StreamReader(historyFile)

            totalLine = 0
            ' This first pass only counts lines for the confirmation; the stream is then rewound
            ' and read again.
            While historyReader.ReadLine() IsNot Nothing
                totalLine = totalLine + 1
            End While
            If MessageBox.Show("This will rename " & totalLine.ToString() & " file(s). Do you want to continue?", "Undo", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                ListView1.Items.Clear()
                historyFile.Seek(0, SeekOrigin.Begin)
                Do
                    lineIn = historyReader.ReadLine()
                    ' At end of file lineIn is Nothing and Split yields one element, so the Length
                    ' test skips that pass, as well as any line without "|".
                    linesplit = Split(lineIn, "|")
                    If linesplit.Length > 1 Then
                        itm = ListView1.Items.Add(linesplit(0))
                        itm.SubItems.Add(OnlyFileName(linesplit(1))) 'for reference only
                        Try
                            IO.File.Move(linesplit(1), linesplit(0))
                            itm.ForeColor = Drawing.Color.Black
                        Catch
                            itm.ForeColor = Drawing.Color.Red
                        End Try
                    End If
                Loop Until lineIn Is Nothing
                historyReader.Close()
                MessageBox.Show("Undo completed.", "Undo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The undo file is deleted after one use, so the same undo cannot be run twice.
                IO.File.Delete(undoFilePath)
                btnUndo.Enabled = False
                Preview() 'update the renamed display to original - as if the file has been just selected
            Else
                historyReader.Close()
            End If
        Else
            MsgBox("FBRUndo.txt not found.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub cmbCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCase.SelectedIndexChanged
        Preview()
    End Sub

    ''' <summary>
    ''' Keeps two equal columns. Frame1 takes half the tab page width less 10, so 610 gives 300;
    ''' Frames 2 to 5 take the same width, and Frames 4 and 5 start 2 pixels right of Frame1.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Frame1.Width = CInt((_SSTab1_TabPage1.Width - 10) / 2)
        Frame2.Width = Frame1.Width
        Frame3.Width = Frame1.Width
        Frame4.Width = Frame1.Width
        Frame5.Width = Frame1.Width

        Frame4.Left = Frame1.Right + 2
        Frame5.Left = Frame4.Left
    End Sub

    ''' <summary>
    ''' IsValid may strip characters by setting Text, which raises this event again. That nested
    ''' call previews the cleaned text, and this outer call gets False, so it does not preview a
    ''' second time.
    ''' </summary>
    Private Sub txtNameText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNameText.TextChanged
        If IsValid(txtNameText) Then Preview()
    End Sub

    Private Sub txtStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStart.ValueChanged
        Preview()
    End Sub

    Private Sub txtStep_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStep.ValueChanged
        Preview()
    End Sub

    Private Sub txtAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdd.TextChanged
        If IsValid(txtAdd) Then Preview()
    End Sub

    Private Sub txtReplace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplace.TextChanged
        Preview()
    End Sub

    Private Sub txtWith_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWith.TextChanged
        If IsValid(txtWith) Then Preview()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If IsValid(TextBox2) Then Preview()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        Preview()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Preview()
    End Sub

    ''' <summary>
    ''' Removes every character that Windows forbids in file names from the control's text and shows
    ''' the error. Each removal that changes Text re-raises the control's TextChanged, and the
    ''' nested IsValid there clears the error. SetError therefore comes after the loop, so the
    ''' message stays visible.
    ''' </summary>
    Private Function IsValid(ByVal ctl As Control) As Boolean
        Dim cArray() As Char = {"\"c, "/"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}
        If ctl.Text.IndexOfAny(cArray) >= 0 Then
            For Each c As Char In cArray
                ctl.Text = ctl.Text.Replace(CStr(c), "")
            Next
            ErrorProvider1.SetError(ctl, "A file name cannot contain any of the following characters: \/:*?""<>|")
            Return False
        Else
            ErrorProvider1.SetError(ctl, "")
            Return True
        End If
    End Function

    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        ' Pressing "." in the list removes the selected rows through Command3, and the key is
        ' marked as handled.
        If e.KeyChar = "."c Then
            Me.Command3.PerformClick()
            e.Handled = True
        End If
    End Sub
End Class
