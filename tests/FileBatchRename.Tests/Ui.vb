Imports FileBatchRename

' The forms share Application.OpenForms and one settings store, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would, on the test's own thread under Xvfb. Dialogs are
''' answered from a Timer while they are up, by filling their controls and clicking a button.
''' </summary>
Module Ui

    ' The program's undo file. Under the test host, Application.UserAppDataPath is the same for the
    ' program and the tests.
    Public ReadOnly UndoFile As String = Application.UserAppDataPath & "/../FBRUndo.txt"

    Private ReadOnly Replies As New List(Of Tuple(Of String, String, Action(Of Form)))

    ''' <summary>
    ''' Queues the answer to the next dialog captioned caption: fill, when given, runs on it, then
    ''' the button whose text is button is clicked.
    ''' </summary>
    Sub Reply(ByVal caption As String, ByVal button As String, Optional ByVal fill As Action(Of Form) = Nothing)
        Replies.Add(Tuple.Create(caption, button, fill))
    End Sub

    ''' <summary>
    ''' Runs act, answering the queued dialogs in turn as they come up. A dialog that nothing
    ''' answers is closed after 20 seconds, and it fails the test, as does a queued one that never
    ''' came.
    ''' </summary>
    Sub Act(ByVal act As Action)
        Dim ticks As Integer
        Dim unexpected As String = ""
        Dim t As New Timer()
        t.Interval = 100
        AddHandler t.Tick, Sub()
                               ticks += 1
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If Replies.Count > 0 AndAlso f.Modal AndAlso f.Text = Replies(0).Item1 Then
                                       Dim r = Replies(0)
                                       Replies.RemoveAt(0)
                                       ticks = 0
                                       If r.Item3 IsNot Nothing Then r.Item3.Invoke(f)
                                       Find(Of Button)(f, r.Item2).PerformClick()
                                       Return
                                   ElseIf ticks > 200 AndAlso f.Modal Then
                                       unexpected &= f.Text & " "
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Dim missed As String = String.Join(" ", Replies.Select(Function(r) r.Item1))
        Replies.Clear()
        Assert.True(missed = "" AndAlso unexpected = "", "Not shown: " & missed & "; unanswered: " & unexpected)
    End Sub

    ''' <summary>
    ''' The first control of type T under parent whose Text is text, or with text Nothing the first
    ''' of its type.
    ''' </summary>
    Function Find(Of T As Control)(ByVal parent As Control, Optional ByVal text As String = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text = text) Then Return CType(c, T)
            Dim found As T = Find(Of T)(c, text)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Raises a control's event the way the control does on a user's click or key press, by
    ''' calling its protected On... method, for the events that have no PerformClick.
    ''' </summary>
    Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Starts the program as a new user would: no saved settings and no undo file, and its licence
    ''' dialog answered with OK, so the main window comes up in the demo state.
    ''' </summary>
    Function StartMain() As frmMain
        Dim main As New frmMain()
        Reply("Welcome to FileBatchRename", "OK")
        Act(AddressOf main.Show)
        Return main
    End Function

    ''' <summary>
    ''' Clears what an earlier test left: the settings, the undo file and any open form.
    ''' </summary>
    Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\FileBatchRename", False)
        File.Delete(UndoFile)
    End Sub

    ''' <summary>
    ''' Clicks Add Files and, in Mono's file dialog, types the files' full paths, each in quotes, into
    ''' its file name box, then clicks Open.
    ''' </summary>
    Sub AddFiles(ByVal main As frmMain, ByVal ParamArray paths() As String)
        Reply("Open", "Open", Sub(f) f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).OrderBy(Function(c) c.Top).First().Text = """" & String.Join(""" """, paths) & """")
        Act(AddressOf main.Command1.PerformClick)
    End Sub

    ''' <summary>
    ''' Picks folder in Mono's folder dialog as a user does: opens My Computer, then each folder on
    ''' the way down, and selects the last.
    ''' </summary>
    Sub PickFolder(ByVal dialog As Form, ByVal folder As String)
        Dim tree As TreeView = Find(Of TreeView)(dialog)
        Dim node As TreeNode = tree.Nodes(0)
        node.Expand()
        node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Tag.ToString() = "MyComputer://")
        Do Until node.Tag.ToString() = folder
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Tag.ToString() = folder OrElse folder.StartsWith(n.Tag.ToString().TrimEnd("/"c) & "/"))
        Loop
        tree.SelectedNode = node
    End Sub

    ''' <summary>
    ''' A new empty folder that holds the named empty files.
    ''' </summary>
    Function NewFolder(ByVal ParamArray names() As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        For Each name As String In names
            File.WriteAllText(Path.Combine(folder, name), "")
        Next
        Return folder
    End Function

End Module
