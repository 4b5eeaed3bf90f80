''' <summary>
''' Drives Form1 through its own controls, shown under a display, with pinned items made in a
''' temporary XDG_CONFIG_HOME (the roaming AppData folder under Mono).
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random folder under the temp path, so tests share no links,
    ''' icons or batch files, and Dispose deletes the whole folder.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Pinned As String = Path.Combine(Root, "Microsoft/Internet Explorer/Quick Launch/User Pinned")
    Private ReadOnly Form As Form1

    Public Sub New()
        ' Both folders must exist before the links are written, since File.WriteAllLines does not
        ' create directories.
        Directory.CreateDirectory(Path.Combine(Pinned, "TaskBar"))
        Directory.CreateDirectory(Path.Combine(Pinned, "StartMenu"))
        ' Two taskbar links and one Start menu link; the tests below rely on these exact names and
        ' targets.
        WriteLink("TaskBar/Notes.lnk", "/opt/Tools/notes.exe")
        WriteLink("TaskBar/Paint.lnk", "/opt/Art/paint.exe")
        WriteLink("StartMenu/Shell.lnk", "/usr/bin/sh")
        ' Both are set before the form is made and shown, as the tests expect the items already
        ' listed once it is shown and the batch file to land in Root.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Root)
        Environment.CurrentDirectory = Root
        Form = New Form1()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Directory.Delete(Root, True)
    End Sub

    Private Sub WriteLink(name As String, target As String)
        ' Uses the same Name=Value lines that WshShortcut.Save writes; WindowStyle 7 lets the
        ' Apply test see it rewritten to 1.
        File.WriteAllLines(Path.Combine(Pinned, name), {"TargetPath=" & target, "WorkingDirectory=", "WindowStyle=7", "IconLocation="})
    End Sub

    Private Function Find(Of T As Control)(owner As Control, name As String) As T
        ' Searches nested controls too, so controls inside tab pages are found; an unknown name
        ' throws IndexOutOfRangeException, and a control of another type throws
        ' InvalidCastException.
        Return CType(owner.Controls.Find(name, True)(0), T)
    End Function

    Private Function Find(Of T As Control)(name As String) As T
        Return Find(Of T)(Form, name)
    End Function

    ''' <summary>Clicks the button and answers the modal dialog it opens, until it closes.</summary>
    Private Sub ClickAnswering(button As String, answer As Action(Of Form))
        ' A modal dialog blocks PerformClick until it closes, so the answer must come from a timer
        ' whose Tick runs in the dialog's message loop, checking every 100 ms for a visible form
        ' other than Form1.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot Form AndAlso f.Visible)
                    ' If the answer does not close the dialog, it runs again on later ticks.
                    If dialog IsNot Nothing Then answer(dialog)
                End Sub
            timer.Start()
            ' Returns only once the dialog has closed, and the Using then stops and disposes the
            ' timer; if no dialog opens, it returns at once.
            Find(Of Button)(button).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub StartListsPinnedItemsOfBothTabs()
        ' Sorted because directory listing order is not fixed; ComboBox1 lists the TaskBar links
        ' and ComboBox2 the StartMenu links, by file name without .lnk.
        Assert.Equal({"Notes", "Paint"}, Find(Of ComboBox)("ComboBox1").Items.Cast(Of String).OrderBy(Function(s) s))
        Assert.Equal({"Shell"}, Find(Of ComboBox)("ComboBox2").Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SelectShowsNameTargetAndIconOfTheShortcut()
        Find(Of ComboBox)("ComboBox1").SelectedItem = "Notes"
        Assert.Equal("Notes", Find(Of TextBox)("TextBox1").Text)
        Assert.Equal("/opt/Tools/notes.exe", Find(Of TextBox)("TextBox3").Text)
        Assert.NotNull(Find(Of PictureBox)("PictureBox1").Image)

        Find(Of ComboBox)("ComboBox2").SelectedIndex = 0
        Assert.Equal("Shell", Find(Of TextBox)("TextBox5").Text)
        Assert.Equal("/usr/bin/sh", Find(Of TextBox)("TextBox6").Text)
        Assert.NotNull(Find(Of PictureBox)("PictureBox2").Image)

        ' A line with no "=" makes the WshShortcut constructor throw InvalidDataException, and the
        ' target box then shows the error text instead.
        File.WriteAllText(Path.Combine(Pinned, "TaskBar/Paint.lnk"), "not a shortcut")
        Find(Of ComboBox)("ComboBox1").SelectedItem = "Paint"
        Assert.Equal("Error occured.", Find(Of TextBox)("TextBox3").Text)
    End Sub

    Private Sub BrowseTo(button As String, chosen As String)
        ClickAnswering(button, Sub(dialog)
                                   Dim controls = dialog.Controls.Cast(Of Control)
                                   ' Single throws unless the dialog has exactly one drop-down
                                   ' combo box, which is taken as its file name box.
                                   Dim fileName = controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                   Dim open = controls.OfType(Of Button).Single(Function(c) c.Text = "Open")
                                   ' Go to the file's folder first, as the dialog checks that its own folder exists.
                                   For Each typed In {Path.GetDirectoryName(chosen), chosen}
                                       ' For a chosen file /tmp/x/new.ico, typing /tmp/x and
                                       ' clicking Open moves into that folder, then typing the
                                       ' full path and clicking Open picks the file and closes the
                                       ' dialog.
                                       fileName.Text = typed
                                       open.PerformClick()
                                   Next
                               End Sub)
    End Sub

    <Fact>
    Public Sub BrowseIconPreviewsAnIcoOrTheExesIconAndKeepsThePath()
        Dim ico = Path.Combine(Root, "new.ico")
        Using stream = File.Create(ico)
            ' Saving the form's own icon gives a valid .ico file to browse to.
            Form.Icon.Save(stream)
        End Using
        Dim exe = GetType(Form1).Assembly.Location
        Dim preview = Find(Of PictureBox)("PictureBox1")

        BrowseTo("Button4", ico)
        ' An .ico is previewed as BackgroundImage with Image cleared; an exe's icon goes to Image
        ' with BackgroundImage cleared, and the path lands in TextBox2 either way.
        Assert.NotNull(preview.BackgroundImage)
        Assert.Null(preview.Image)
        Assert.Equal(ico, Find(Of TextBox)("TextBox2").Text)

        BrowseTo("Button4", exe)
        Assert.Null(preview.BackgroundImage)
        Assert.NotNull(preview.Image)
        Assert.Equal(exe, Find(Of TextBox)("TextBox2").Text)

        ' Page 1 is the Start menu tab, which has its own browse button, path box and preview.
        Find(Of TabControl)("XTabControl1").SelectedIndex = 1
        BrowseTo("Button10", ico)
        Assert.NotNull(Find(Of PictureBox)("PictureBox2").BackgroundImage)
        Assert.Equal(ico, Find(Of TextBox)("TextBox7").Text)
    End Sub

    <Fact>
    Public Sub ApplyRewritesTheShortcutWithTargetItsFolderStyleOneAndTheIcon()
        Find(Of ComboBox)("ComboBox1").SelectedItem = "Notes"
        Find(Of TextBox)("TextBox2").Text = "/opt/Icons/notes.ico"
        Find(Of Button)("Button1").PerformClick()
        ' The file keeps its target, takes the target's folder as working folder, has WindowStyle
        ' changed from 7 to 1, and takes its icon from TextBox2, in the order Save writes.
        Assert.Equal({"TargetPath=/opt/Tools/notes.exe", "WorkingDirectory=/opt/Tools", "WindowStyle=1", "IconLocation=/opt/Icons/notes.ico"},
                     File.ReadAllLines(Path.Combine(Pinned, "TaskBar/Notes.lnk")))

        Find(Of TabControl)("XTabControl1").SelectedIndex = 1
        Find(Of ComboBox)("ComboBox2").SelectedIndex = 0
        Find(Of TextBox)("TextBox7").Text = "/opt/Icons/shell.ico"
        Find(Of Button)("Button7").PerformClick()
        Assert.Equal({"TargetPath=/usr/bin/sh", "WorkingDirectory=/usr/bin", "WindowStyle=1", "IconLocation=/opt/Icons/shell.ico"},
                     File.ReadAllLines(Path.Combine(Pinned, "StartMenu/Shell.lnk")))
    End Sub

    <Fact>
    Public Sub ApplyWithNoItemSelectedShowsTheErrorsMessage()
        Dim shown As Object = Nothing
        ClickAnswering("Button1", Sub(dialog)
                                      ' Reads the message text from the dialog's private
                                      ' msgbox_text field by reflection; if the field is absent,
                                      ' GetField returns Nothing and this line throws.
                                      shown = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
                                      dialog.Close()
                                  End Sub)
        ' The expected text is the message FileInfo throws for an empty path, which is what Apply
        ' shows when nothing is selected.
        Assert.Equal(Record.Exception(Function() New FileInfo("")).Message, shown)
    End Sub

    <Fact>
    Public Sub RestartExplorerWritesRebuildCacheWithTheResourcesBytes()
        Dim resource = New Resources.ResourceManager("_7PinnedItemsTaskbarIconChanger.Resources", GetType(Form1).Assembly).GetObject("IconCache")
        For Each page In {0, 1}
            Find(Of TabControl)("XTabControl1").SelectedIndex = page
            ' Mono refuses to start the batch file, and the error is shown.
            ClickAnswering({"Button3", "Button9"}(page), Sub(dialog) dialog.Close())
            ' The file's bytes must equal the IconCache resource, so each button writes it
            ' unchanged into the current folder.
            Assert.Equal(resource, File.ReadAllBytes(Path.Combine(Root, "RebuildCache.bat")))
            ' Deleting it lets the second pass show that its own button wrote the file again.
            File.Delete(Path.Combine(Root, "RebuildCache.bat"))
        Next
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        Dim shown As String() = Nothing
        ClickAnswering("Button5", Sub(dialog)
                                      shown = {Find(Of Label)(dialog, "Label1").Text, Find(Of Label)(dialog, "Label2").Text}
                                      ' Both labels are read before the dialog's Button1 closes
                                      ' it.
                                      Find(Of Button)(dialog, "Button1").PerformClick()
                                  End Sub)
        Assert.Equal({"7PinnedItemsTaskbarIconChanger", "Version 1.0.0.0"}, shown)
    End Sub

    <Fact>
    Public Sub CloseDeletesRebuildCacheFromTheCurrentFolder()
        Dim batch = Path.Combine(Root, "RebuildCache.bat")
        ' An empty file is enough, as only its removal is checked.
        File.WriteAllText(batch, "")
        Find(Of Button)("Button2").PerformClick()
        Assert.False(File.Exists(batch))
        ' A modeless form that was shown is disposed when closed, so this proves Button2 also
        ' closed the form.
        Assert.True(Form.IsDisposed)
    End Sub
End Class
