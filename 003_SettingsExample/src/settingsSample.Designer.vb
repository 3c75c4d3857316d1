Partial Public Class settingsSample
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.mainContent = New System.Windows.Forms.TextBox()
        Me.mainMenu = New System.Windows.Forms.MainMenu()
        Me.fileMenu = New System.Windows.Forms.MenuItem()
        Me.openFile = New System.Windows.Forms.MenuItem()
        Me.separator = New System.Windows.Forms.MenuItem()
        Me.recentFiles = New System.Windows.Forms.MenuItem()
        Me.toolsMenu = New System.Windows.Forms.MenuItem()
        Me.setOptions = New System.Windows.Forms.MenuItem()
        Me.mnuBackground = New System.Windows.Forms.MenuItem()
        Me.mnuMakeBackgroundRed = New System.Windows.Forms.MenuItem()
        Me.mnuMakeBackgroundBlue = New System.Windows.Forms.MenuItem()
        Me.mnuMakeBackgroundYellow = New System.Windows.Forms.MenuItem()
        Me.openDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'mainContent
        '
        Me.mainContent.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.mainContent.Location = New System.Drawing.Point(8, 8)
        Me.mainContent.Multiline = True
        Me.mainContent.Name = "mainContent"
        Me.mainContent.ReadOnly = True
        Me.mainContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.mainContent.Size = New System.Drawing.Size(360, 352)
        Me.mainContent.TabIndex = 0
        Me.mainContent.Text = ""
        '
        'mainMenu
        '
        Me.mainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.fileMenu, Me.toolsMenu, Me.mnuBackground})
        '
        'fileMenu
        '
        Me.fileMenu.Index = 0
        Me.fileMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.openFile, Me.separator, Me.recentFiles})
        Me.fileMenu.Text = "&File"
        '
        'openFile
        '
        Me.openFile.Index = 0
        Me.openFile.Text = "&Open File..."
        '
        'separator
        '
        Me.separator.Index = 1
        Me.separator.Text = "-"
        '
        'recentFiles
        '
        Me.recentFiles.Index = 2
        Me.recentFiles.Text = "Recent Files"
        '
        'toolsMenu
        '
        Me.toolsMenu.Index = 1
        Me.toolsMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.setOptions})
        Me.toolsMenu.Text = "&Tools"
        '
        'setOptions
        '
        Me.setOptions.Index = 0
        Me.setOptions.Text = "Options"
        '
        'mnuBackground
        '
        Me.mnuBackground.Index = 2
        Me.mnuBackground.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMakeBackgroundRed, Me.mnuMakeBackgroundBlue, Me.mnuMakeBackgroundYellow})
        Me.mnuBackground.Text = "Background"
        '
        'mnuMakeBackgroundRed
        '
        Me.mnuMakeBackgroundRed.Index = 0
        Me.mnuMakeBackgroundRed.Text = "Red"
        '
        'mnuMakeBackgroundBlue
        '
        Me.mnuMakeBackgroundBlue.Index = 1
        Me.mnuMakeBackgroundBlue.Text = "Blue"
        '
        'mnuMakeBackgroundYellow
        '
        Me.mnuMakeBackgroundYellow.Index = 2
        Me.mnuMakeBackgroundYellow.Text = "Yellow"
        '
        'openDialog
        '
        Me.openDialog.Filter = "Text Files|*.txt|All files|*.*"
        Me.openDialog.RestoreDirectory = True
        Me.openDialog.Title = "Select a file to open"
        '
        'settingsSample
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 366)
        Me.Controls.Add(Me.mainContent)
        Me.Menu = Me.mainMenu
        Me.Name = "settingsSample"
        Me.Text = "Settings Sample"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mainContent As System.Windows.Forms.TextBox
    Friend WithEvents mainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents fileMenu As System.Windows.Forms.MenuItem
    Friend WithEvents openFile As System.Windows.Forms.MenuItem
    Friend WithEvents separator As System.Windows.Forms.MenuItem
    Friend WithEvents recentFiles As System.Windows.Forms.MenuItem
    Friend WithEvents openDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents toolsMenu As System.Windows.Forms.MenuItem
    Friend WithEvents setOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBackground As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMakeBackgroundRed As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMakeBackgroundBlue As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMakeBackgroundYellow As System.Windows.Forms.MenuItem
End Class
