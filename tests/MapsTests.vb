''' <summary>
''' Drives each job of the Maps form through its own controls, on a fresh Halo CE install folder that
''' the form finds through Mono's registry. Modal boxes and dialogs are answered from a timer that
''' ticks inside their message loop.
''' </summary>
Public Class MapsTests
    Implements IDisposable

    ''' <summary>
    ''' Registry.SetValue takes this full path with the hive prefix, while the test that removes the
    ''' value opens the same key relative to LocalMachine.
    ''' </summary>
    Private Const HaloKey = "HKEY_LOCAL_MACHINE\Software\Microsoft\Microsoft Games\Halo CE\"
    ''' <summary>
    ''' The deactivate and delete tests expect the form to refuse these names. The constructor
    ''' writes them first, so they get the smallest sizes.
    ''' </summary>
    Private Shared ReadOnly Required() As String = {"ui.map", "loc.map", "sounds.map", "bitmaps.map"}
    ''' <summary>
    ''' Each test instance gets its own random folder under temp, so tests share no files. Dispose
    ''' deletes it recursively.
    ''' </summary>
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly ActiveDir As String = Path.Combine(Install, "maps")
    Private ReadOnly SleepDir As String = Path.Combine(ActiveDir, "Sleep")
    ''' <summary>
    ''' A WinForms Timer's Tick is dispatched by whatever message loop is running. It therefore
    ''' still fires while ShowDialog or a message box blocks the test thread.
    ''' </summary>
    Private ReadOnly Answerer As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Answers waiting for modal forms, used first in, first out. One answer is used per tick that
    ''' finds a modal form.
    ''' </summary>
    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    Private Form As Global.Maps.Maps

    ''' <summary>
    ''' The shared constructor runs before any instance writes to the registry. Mono's registry
    ''' store therefore lands in a throwaway temp folder.
    ''' </summary>
    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
    End Sub

    Public Sub New()
        Directory.CreateDirectory(ActiveDir)
        ' Sizes go 100, 200, … in the order ui, loc, sounds, bitmaps, bloodgulch, dangercanyon. So
        ' bloodgulch.map is 500 bytes and dangercanyon.map is 600.
        Dim size = 100
        For Each map In Required.Concat({"bloodgulch.map", "dangercanyon.map"})
            File.WriteAllBytes(Path.Combine(ActiveDir, map), New Byte(size - 1) {})
            size += 100
        Next
        ' The form is expected to look in the maps subfolder of this value, as the "Active Maps
        ' Location" log check shows.
        Microsoft.Win32.Registry.SetValue(HaloKey, "EXE Path", Install)
        ' With no modal form open, a queued answer waits for a later tick. The timer keeps running
        ' after the queue empties.
        AddHandler Answerer.Tick,
            Sub()
                ' LastOrDefault takes the last match in OpenForms order, so a box opened over
                ' another modal form gets the answer.
                Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog IsNot Nothing AndAlso Pending.Count > 0 Then Pending.Dequeue()(dialog)
            End Sub
    End Sub

    ''' <summary>
    ''' The timer goes first so no tick runs against a disposed form. The install folder goes last,
    ''' along with Sleep and any copies in it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Dispose()
        Form?.Dispose()
        Directory.Delete(Install, True)
    End Sub

    ''' <summary>
    ''' DoEvents pumps pending messages so that work queued while showing runs before the caller
    ''' asserts.
    ''' </summary>
    Private Sub Start()
        Form = New Global.Maps.Maps()
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Answers the modal forms that open next, one answer each, in order.</summary>
    Private Sub Answer(ParamArray answers() As Action(Of Form))
        ' New answers queue behind any left unused by an earlier call. Starting a timer that is
        ' already running changes nothing.
        Array.ForEach(answers, AddressOf Pending.Enqueue)
        Answerer.Start()
    End Sub

    ''' <summary>
    ''' First throws when no button caption matches exactly.
    ''' </summary>
    Private Shared Function Press(text As String) As Action(Of Form)
        Return Sub(dialog) dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Function

    Private Shared Function Rows(list As ListView) As IEnumerable(Of ListViewItem)
        Return list.Items.Cast(Of ListViewItem)()
    End Function

    ''' <summary>
    ''' Checks exactly the named rows and clears all others, so earlier checks do not carry over.
    ''' </summary>
    Private Sub Check(list As ListView, ParamArray names() As String)
        For Each row In Rows(list)
            row.Checked = names.Contains(row.Text)
        Next
    End Sub

    Private ReadOnly Property Log As String
        Get
            Return Form.txt_Logs.Text
        End Get
    End Property

    <Fact>
    Public Sub StartListsBothFoldersAndMakesSleep()
        Start()
        Assert.True(Directory.Exists(SleepDir))
        Assert.Equal(6, Form.lsv_Active.Items.Count)
        Dim gulch = Rows(Form.lsv_Active).Single(Function(r) r.Text = "bloodgulch.map")
        Assert.Equal("500", gulch.SubItems(1).Text)
        Assert.Equal("Total Playable Maps: 2", Form.lbl_Active.Text)
        ' The expected path is built with backslashes, not Path.Combine.
        Assert.Contains("Active Maps Location: " & Install & "\maps\", Log)

        File.Move(Path.Combine(ActiveDir, "bloodgulch.map"), Path.Combine(SleepDir, "bloodgulch.map"))
        ' The first form is disposed here because Dispose only disposes the form that Start made
        ' last.
        Form.Dispose()
        Start()
        Assert.Equal("bloodgulch.map", Rows(Form.lsv_Inactive).Single().Text)
        Assert.Equal("Total Inactive Maps: 1", Form.lbl_Inactive.Text)
        Assert.Contains("Total Inactive Maps: 1", Log)
    End Sub

    <Fact>
    Public Sub StartWithoutExePathListsAndMakesNothing()
        ' Only the value is removed, so the key still exists but holds no path.
        Using key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Microsoft Games\Halo CE", True)
            key.DeleteValue("EXE Path")
        End Using
        ' The answer is queued before Start because the message box is expected while the form
        ' loads.
        Answer(Press("OK"))
        Start()
        Assert.Contains("Cannot Find Halo CE!", Log)
        Assert.Empty(Form.lsv_Active.Items)
        ' This is the path an empty install folder would give; the test expects that it is not
        ' created.
        Assert.False(Directory.Exists("\maps\Sleep\"))
    End Sub

    <Fact>
    Public Sub SelectAllAndDeselectAllActOnTheFocusedList()
        ' One inactive map gives the second list a single row to check.
        Directory.CreateDirectory(SleepDir)
        File.WriteAllText(Path.Combine(SleepDir, "boardingaction.map"), "")
        Start()
        Form.lsv_Active.Focus()
        ' Ctrl+A, as the focused list receives it.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(Form.lsv_Active, {New KeyEventArgs(Keys.Control Or Keys.A)})
        Assert.All(Rows(Form.lsv_Active), Sub(r) Assert.True(r.Checked))
        ' Ctrl+A on the active list must leave the inactive list untouched.
        Assert.False(Rows(Form.lsv_Inactive).Single().Checked)

        ' The tab is switched first because a control on a hidden tab cannot take focus.
        Form.TabControl1.SelectedTab = Form.TabPage2
        Form.lsv_Inactive.Focus()
        Form.ct_SelectAll.PerformClick()
        Assert.True(Rows(Form.lsv_Inactive).Single().Checked)
        Form.ct_DeselectAll.PerformClick()
        Assert.False(Rows(Form.lsv_Inactive).Single().Checked)
        ' Deselect All on the inactive list must keep the checks that Ctrl+A left on the active
        ' list.
        Assert.All(Rows(Form.lsv_Active), Sub(r) Assert.True(r.Checked))

        Form.TabControl1.SelectedTab = Form.TabPage1
        Form.lsv_Active.Focus()
        Form.ct_DeselectAll.PerformClick()
        Assert.All(Rows(Form.lsv_Active), Sub(r) Assert.False(r.Checked))
    End Sub

    <Fact>
    Public Sub SetSelectionInactiveMovesCheckedMapsButNotRequiredOnes()
        Start()
        ' ui.map is required, so the form should refuse it and log that, while bloodgulch.map
        ' moves.
        Check(Form.lsv_Active, "bloodgulch.map", "ui.map")
        Form.But_Deactivate.PerformClick()
        Assert.True(File.Exists(Path.Combine(SleepDir, "bloodgulch.map")))
        Assert.True(File.Exists(Path.Combine(ActiveDir, "ui.map")))
        Assert.Contains("Cannot Move ( ui.map ). This File Is Required To Run Halo CE!", Log)
        Assert.Equal("bloodgulch.map", Rows(Form.lsv_Inactive).Single().Text)
        ' Two playable maps before, one after.
        Assert.Equal("Total Playable Maps: 1", Form.lbl_Active.Text)
    End Sub

    <Fact>
    Public Sub SetSelectionActiveMovesCheckedMapsAndLogsAFailedMove()
        Directory.CreateDirectory(SleepDir)
        ' dangercanyon.map also exists in maps from the constructor, so moving it back is expected
        ' to fail. The other two names have no clash.
        For Each map In {"boardingaction.map", "dangercanyon.map", "hangemhigh.map"}
            File.WriteAllText(Path.Combine(SleepDir, map), "asleep")
        Next
        Start()
        Form.TabControl1.SelectedTab = Form.TabPage2
        Check(Form.lsv_Inactive, "boardingaction.map", "dangercanyon.map", "hangemhigh.map")
        ' One OK for the error box raised by the failed move.
        Answer(Press("OK"))
        Form.But_Activate.PerformClick()
        Assert.Contains("Error In Moving Map (dangercanyon.map)", Log)
        Assert.Equal("dangercanyon.map", Rows(Form.lsv_Inactive).Single().Text)
        Assert.True(File.Exists(Path.Combine(ActiveDir, "boardingaction.map")))
        Assert.True(File.Exists(Path.Combine(ActiveDir, "hangemhigh.map")))
        ' Two playable maps from the constructor plus the two moved in.
        Assert.Equal("Total Playable Maps: 4", Form.lbl_Active.Text)
    End Sub

    <Fact>
    Public Sub CopyMapsCopiesCheckedMapsWithoutOverwriting()
        ' The target sits inside the install folder, so Dispose removes it.
        Dim target = Path.Combine(Install, "copies")
        Directory.CreateDirectory(target)
        ' A known text that proves the copy does not overwrite.
        File.WriteAllText(Path.Combine(target, "ui.map"), "kept")
        Start()
        Form.lsv_Active.Focus()
        Check(Form.lsv_Active, "bloodgulch.map", "ui.map")
        ' Answered in order: the folder browser first, then the box for the failed copy of ui.map.
        Answer(Browse(target), Press("OK"))
        Form.ct_CopyMaps.PerformClick()
        ' 500 bytes is bloodgulch.map's size from the constructor.
        Assert.Equal(500, New FileInfo(Path.Combine(target, "bloodgulch.map")).Length)
        Assert.Equal("kept", File.ReadAllText(Path.Combine(target, "ui.map")))
        Assert.Contains("Falied To Copy ( ui.map ).", Log)
        Assert.Equal(Form.prg_Active.Maximum, Form.prg_Active.Value)
        Assert.Equal(2, Directory.GetFiles(target).Length)

        ' Cancel on the folder browser must leave the target unchanged.
        Answer(Press("Cancel"))
        Form.ct_CopyMaps.PerformClick()
        Assert.Contains("Copy Maps Canceled!", Log)
        Assert.Equal(2, Directory.GetFiles(target).Length)
    End Sub

    <Fact>
    Public Sub DeleteMapsDeletesCheckedMapsButNotRequiredOnes()
        Start()
        Form.lsv_Active.Focus()
        ' A row before the last one, so the bar has to move past it to reach its Maximum.
        Dim victim = Rows(Form.lsv_Active).First(Function(r) Not Required.Contains(r.Text) AndAlso r.Index < 5).Text
        ' There is no second Check call, so these rows are expected to stay checked after the No
        ' answer.
        Check(Form.lsv_Active, victim, "loc.map")
        ' No on the confirmation must delete nothing.
        Answer(Press("No"))
        Form.ct_DeleteMaps.PerformClick()
        Assert.True(File.Exists(Path.Combine(ActiveDir, victim)))

        Form.lsv_Active.Focus()
        ' Yes confirms the delete; OK dismisses the box about the refused loc.map.
        Answer(Press("Yes"), Press("OK"))
        Form.ct_DeleteMaps.PerformClick()
        Assert.False(File.Exists(Path.Combine(ActiveDir, victim)))
        Assert.True(File.Exists(Path.Combine(ActiveDir, "loc.map")))
        Assert.Contains("Cannot Delete ( loc.map ). This File Is Required To Run Halo CE!", Log)
        ' Six rows minus the one deleted leaves five.
        Assert.Equal(5, Form.prg_Active.Value)
        Assert.Equal(5, Form.lsv_Active.Items.Count)
    End Sub

    <Fact>
    Public Sub LogSelectAllAndCopyPutTheWholeLogOnTheClipboard()
        Start()
        Form.ct_SelectAllText.PerformClick()
        ' Select All must cover the whole log.
        Assert.Equal(Form.txt_Logs.Text, Form.txt_Logs.SelectedText)
        Form.ct_Copy.PerformClick()
        Assert.Equal(Form.txt_Logs.SelectedText, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub LogSaveWritesTheLogAsUnicodeText()
        Dim saved = Path.Combine(Install, "log.txt")
        Start()
        ' Cancel on the save dialog should be logged and write no file.
        Answer(Press("Cancel"))
        Form.ct_Save.PerformClick()
        Assert.Contains("Save Log Canceled!", Log)
        Assert.False(File.Exists(saved))

        ' The path goes into the first combo box whose text is empty, then Save is pressed.
        Answer(Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = saved
                   Press("Save")(dialog)
               End Sub)
        Form.ct_Save.PerformClick()
        ' Encoding.Unicode reads UTF-16 little-endian, matching the expected Unicode log.
        Dim text = File.ReadAllText(saved, System.Text.Encoding.Unicode)
        Assert.StartsWith("Maps Version 1.0.0 Started: ", text)
        Assert.Contains("Save Log Canceled!", text)
        ' The saved text still holds the earlier cancel line, so the whole log is written, ending
        ' in a bare line feed.
        Assert.EndsWith("Halo CE Maps Log Saved!" & vbLf, text)
    End Sub

    <Fact>
    Public Sub HelpFromEitherMenuShowsAboutUntilClosed()
        Dim shown As New List(Of String)
        ' Each About text is recorded, then its own button closes it so the next About can be
        ' answered.
        Dim close As Action(Of Form) = Sub(dialog)
                                           Dim about = CType(dialog, Global.Maps.About)
                                           shown.Add(about.txt_About.Text)
                                           about.But_Close.PerformClick()
                                       End Sub
        Start()
        ' Two answers, one for the About form each menu item opens.
        Answer(close, close)
        Form.ct_Help.PerformClick()
        Form.ct_Help1.PerformClick()
        Assert.Equal(2, shown.Count)
        Assert.All(shown, Sub(text) Assert.Contains("Sleep", text))
    End Sub

    ''' <summary>Picks a folder in a folder browser's tree, then presses OK.</summary>
    Private Shared Function Browse(folder As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim tree = dialog.Controls.OfType(Of TreeView)().Single()
                   Dim node = tree.Nodes(0)
                   Dim tags As New List(Of String) From {"MyComputer://", "/"}
                   ' The split is on forward slashes only, so the folder must be a Unix-style
                   ' path. For example, "/tmp/abc/copies" gives the extra tags "/tmp", "/tmp/abc"
                   ' and "/tmp/abc/copies".
                   Dim parts = folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                   For i = 1 To parts.Length
                       tags.Add("/" & String.Join("/", parts.Take(i)))
                   Next
                   For Each tag In tags
                       ' Each node is expanded before its children are searched; First throws if
                       ' no child carries the tag.
                       node.Expand()
                       node = node.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = tag)
                   Next
                   tree.SelectedNode = node
                   Press("OK")(dialog)
               End Sub
    End Function
End Class
