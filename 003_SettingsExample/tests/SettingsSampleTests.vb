''' <summary>
''' Tests the settings sample form and its Settings class, each test pointing XDG_CONFIG_HOME at a
''' new temporary folder, which Mono uses as the application data folder. The form tests open files
''' through the private ReadInFile by reflection and read the recent files menu. They check that
''' bounds, background colour and recent paths saved on closing come back on the next start, and how
''' recent entries reorder. The Settings tests round-trip every setting through a stream, check the
''' fallback for an unusable colour, and check that Load throws ApplicationException without a
''' usable file and leaves that file closed.
''' </summary>
<TestFixture>
Public Class SettingsSampleTests

    Private configFolder As String
    Private textFile As String

    <SetUp>
    Public Sub PointApplicationDataAtTemporaryFolder()
        configFolder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(configFolder)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", configFolder)
        textFile = Path.Combine(configFolder, "notes.txt")
        ' The form tests open this file; they check its text, "first notes", after reopening it
        ' from the menu.
        File.WriteAllText(textFile, "first notes")
    End Sub

    <TearDown>
    Public Sub RemoveTemporaryFolder()
        Directory.Delete(configFolder, True)
    End Sub

    Private Shared Sub OpenFile(form As settingsSample, filePath As String)
        ' What File > Open File... does once the dialog returns a path.
        GetType(settingsSample).GetMethod("ReadInFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {filePath})
    End Sub

    Private Shared Function RecentMenu(form As settingsSample) As String()
        ' The menu texts are returned in order, with the most recently opened file first.
        Return form.recentFiles.MenuItems.Cast(Of MenuItem)().Select(Function(item) item.Text).ToArray()
    End Function

    <Test>
    Public Sub ClosingSavesWhatTheNextStartRestores()
        Dim first As New settingsSample()
        first.Show()
        ' The bounds are set after Show, so they are the window's bounds when Close saves them.
        first.Bounds = New Rectangle(30, 40, 320, 280)
        first.mnuMakeBackgroundYellow.PerformClick()
        OpenFile(first, textFile)
        ' Closing saves the settings, and the second form must show them after its own Show.
        first.Close()

        Dim second As New settingsSample()
        second.Show()
        Assert.AreEqual(New Rectangle(30, 40, 320, 280), second.Bounds)
        ' The colours are compared as ARGB because a restored Color may not carry the Yellow name
        ' that Color equality also compares.
        Assert.AreEqual(Color.Yellow.ToArgb(), second.BackColor.ToArgb())
        Assert.AreEqual(New String() {textFile}, RecentMenu(second))
        second.Dispose()
    End Sub

    <Test>
    Public Sub BackgroundBlueRecoloursTheForm()
        Using form As New settingsSample()
            form.mnuMakeBackgroundBlue.PerformClick()
            ' The colour here is set directly from the menu, so the named Color itself matches.
            Assert.AreEqual(Color.Blue, form.BackColor)
        End Using
    End Sub

    <Test>
    Public Sub OpenFileShowsTheTextAndPutsThePathFirst()
        Dim other As String = Path.Combine(configFolder, "other.txt")
        File.WriteAllText(other, "other text")
        Using form As New settingsSample()
            OpenFile(form, textFile)
            OpenFile(form, other)
            Assert.AreEqual("other text", form.mainContent.Text)
            ' The later file goes to the top, and the earlier one moves down to second.
            Assert.AreEqual(New String() {other, textFile}, RecentMenu(form))
        End Using
    End Sub

    <Test>
    Public Sub RecentFileEntryReopensItsFileAndSkipsAMissingOne()
        Dim gone As String = Path.Combine(configFolder, "gone.txt")
        File.WriteAllText(gone, "soon gone")
        Using form As New settingsSample()
            OpenFile(form, textFile)
            OpenFile(form, gone)
            File.Delete(gone)
            ' MenuItems(1) is the older entry, textFile. Reopening it moves it to the top, so
            ' gone.txt drops to second.
            form.recentFiles.MenuItems(1).PerformClick()
            Assert.AreEqual("first notes", form.mainContent.Text)
            Assert.AreEqual(New String() {textFile, gone}, RecentMenu(form))

            ' Now MenuItems(1) is the deleted gone.txt, so the shown text and the menu order both
            ' stay as they were.
            form.recentFiles.MenuItems(1).PerformClick()
            Assert.AreEqual("first notes", form.mainContent.Text)
            Assert.AreEqual(New String() {textFile, gone}, RecentMenu(form))
        End Using
    End Sub
End Class

<TestFixture>
Public Class SettingsTests

    <Test>
    Public Sub StreamRoundTripKeepsEverySetting()
        Dim saved As New Settings()
        saved.LastWindowBounds = New Rectangle(5, 6, 700, 500)
        saved.LastWindowState = FormWindowState.Maximized
        saved.BackgroundColor = "Red"
        Dim recent As New Specialized.StringCollection()
        recent.AddRange(New String() {"/tmp/a.txt", "/tmp/b.txt"})
        saved.RecentFiles = recent
        Dim buffer As New MemoryStream()
        saved.PersistMe(buffer)

        ' A new stream over the written bytes starts at position 0, where Load begins reading.
        Dim loaded As Settings = Settings.Load(New MemoryStream(buffer.ToArray()))
        Assert.AreEqual(New Rectangle(5, 6, 700, 500), loaded.LastWindowBounds)
        Assert.AreEqual(FormWindowState.Maximized, loaded.LastWindowState)
        Assert.AreEqual("Red", loaded.BackgroundColor)
        Assert.AreEqual(New String() {"/tmp/a.txt", "/tmp/b.txt"}, loaded.RecentFiles.Cast(Of String)().ToArray())
    End Sub

    <Test>
    Public Sub UnusableColourFallsBackToTheControlColour()
        Dim current As New Settings()
        current.BackgroundColor = "Red"
        ' An empty colour name cannot be used, so the setter stores the system Control colour as
        ' HTML text instead of keeping Red.
        current.BackgroundColor = ""
        Assert.AreEqual(ColorTranslator.ToHtml(Color.FromKnownColor(KnownColor.Control)), current.BackgroundColor)
    End Sub

    <Test>
    Public Sub LoadWithoutUsableSettingsReportsApplicationExceptionAndLeavesTheFileFree()
        Dim emptyFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' This folder is never created, so Load finds no settings file.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", emptyFolder)
        Dim ex = Assert.Throws(Of ApplicationException)(Sub() Settings.Load())
        Assert.AreEqual("Could not load Settings", ex.Message)

        ' An empty settings file, as a first run leaves when its folder exists.
        Settings.GetFileStreamForWriting().Close()
        ' An empty file is as unusable as a missing one, so Load throws ApplicationException
        ' again.
        Assert.Throws(Of ApplicationException)(Sub() Settings.Load())
        ' Persist can open the file for writing only if the failed Load closed it.
        Assert.DoesNotThrow(Sub() Settings.Persist(New Settings()))
        Directory.Delete(emptyFolder, True)
    End Sub
End Class
