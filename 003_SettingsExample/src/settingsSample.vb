Imports System.IO
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml.Serialization

Partial Public Class settingsSample

    ''' <summary>
    ''' Runs the main form, which restores its bounds, background colour, window state and
    ''' recent file menu from Settings in the constructor, and writes them back when the form
    ''' closes. The currentSettings field is the single Settings instance every handler shares.
    ''' LoadSettings always assigns it, falling back to a new Settings when loading fails, so the
    ''' menus can use it. Opening a file, from the dialog or the recent menu, goes through
    ''' ReadInFile, which moves the path to the top of RecentFiles and rebuilds the menu.
    ''' </summary>
    Private currentSettings As Settings

    Public Sub LoadSettings()
        ' A failure to load, including a first run with no settings file, leaves a default
        ' Settings; a failure to restore keeps the loaded one. Either skips the rest of the restore.
        Try
            ' Load the settings
            currentSettings = Settings.Load
            ' Restore the form's bounds, background color and window state
            With currentSettings
                ' The saved bounds are already placed and scaled, so the form must neither
                ' place them by default nor scale them again when it loads.
                Me.StartPosition = FormStartPosition.Manual
                Me.AutoScale = False
                Me.Bounds = .LastWindowBounds
                ' BackgroundColor is never empty here, because its getter falls back to the
                ' Control colour.
                Me.BackColor = ColorTranslator.FromHtml(.BackgroundColor)
                Me.WindowState = .LastWindowState
            End With
            ' Update the FileMenu to show the recently opened files
            UpdateRecentFileMenu()

        Catch ex As Exception
            ' Fail silently... if settings file is missing, we will recreate it on app close.
            If currentSettings Is Nothing Then currentSettings = New Settings()
        End Try
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        ' Save state
        SaveSettings()
    End Sub

    ''' <summary>
    ''' Copies the form's current state into currentSettings and saves it; a save error reaches
    ''' the caller as the ApplicationException from Persist.
    ''' </summary>
    Private Sub SaveSettings()
        With currentSettings
            .LastWindowBounds = Me.Bounds
            .BackgroundColor = ColorTranslator.ToHtml(Me.BackColor)
            .LastWindowState = Me.WindowState
            .PersistMe()
        End With
    End Sub


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.LoadSettings()

    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for dialogs such as
    ''' OpenFileDialog.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New settingsSample())
    End Sub

    Private Sub mnuMakeBackgroundRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeBackgroundRed.Click
        Me.BackColor = Color.Red
    End Sub

    Private Sub mnuMakeBackgroundBlue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeBackgroundBlue.Click
        Me.BackColor = Color.Blue
    End Sub

    Private Sub mnuMakeBackgroundYellow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeBackgroundYellow.Click
        Me.BackColor = Color.Yellow
    End Sub

    Private Sub openFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openFile.Click
        If openDialog.ShowDialog() = DialogResult.OK Then
            Dim path As String = openDialog.FileName
            ReadInFile(path)
        End If
    End Sub

    Private Sub ReadInFile(ByVal filePath As String)
        ' Add the file to the recent file list
        If currentSettings.RecentFiles.Contains(filePath) Then
            currentSettings.RecentFiles.Remove(filePath)
        End If
        ' Removing first keeps each path listed once. For example, with {a.txt, b.txt},
        ' reopening b.txt gives {b.txt, a.txt}.
        currentSettings.RecentFiles.Insert(0, filePath)
        ' Open, read contents of file into main content and close file.
        Dim fileToRead As StreamReader
        fileToRead = New StreamReader(filePath)
        mainContent.Text = fileToRead.ReadToEnd()
        fileToRead.Close()
        UpdateRecentFileMenu()
    End Sub

    Private Sub UpdateRecentFileMenu()
        Dim mnuFile As MenuItem
        For Each mnuFile In recentFiles.MenuItems
            ' Handlers are detached before Clear so the discarded items keep no delegate to
            ' this form; the menu is then rebuilt in RecentFiles order, newest first.
            RemoveHandler mnuFile.Click, AddressOf RecentFile_Click
        Next
        recentFiles.MenuItems.Clear()

        Dim fileName As String
        For Each fileName In currentSettings.RecentFiles
            Dim mnuRecentFile As MenuItem
            mnuRecentFile = New MenuItem(fileName, New EventHandler(AddressOf RecentFile_Click))
            recentFiles.MenuItems.Add(mnuRecentFile)
        Next
    End Sub

    Private Sub RecentFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The menu text is the full path, so it is passed straight back to ReadInFile after an
        ' existence check.
        If TypeOf sender Is MenuItem Then
            Dim recentFileMenu As MenuItem = CType(sender, MenuItem)
            ' Make sure the file still exists before we attempt to load it.
            If IO.File.Exists(recentFileMenu.Text) Then
                ReadInFile(recentFileMenu.Text)
            End If
        End If
    End Sub
End Class
