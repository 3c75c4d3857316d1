Imports System
Imports System.Collections.Specialized
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml.Serialization

''' <summary>
''' Holds the window bounds, window state, background colour and recently opened file list, and
''' moves them to and from an XML file named by FILENAME under the user's application data
''' folder. Load and Persist first get a stream from GetFileStreamForReading or
''' GetFileStreamForWriting. They then pass it to their stream overloads, which run
''' XmlSerializer over this class and close the stream when done. Only public read/write
''' properties reach the XML, so the window rectangle travels as LastWindowPos and
''' LastWindowSize while LastWindowBounds itself is ignored. BackgroundColor is kept as an HTML
''' colour string rather than a Color.
''' </summary>
Public Class Settings

    Public Const FILENAME As String = "settings.xml"
    ''' <summary>
    ''' Chooses between IsolatedStorageFileStream and FileStream in both stream methods; both
    ''' branches build the same folder path.
    ''' </summary>
    Public Const USE_ISOLATED_STORAGE As Boolean = False

    ''' <summary>
    ''' Holds the last accepted HTML colour string, or String.Empty after an unusable value; the
    ''' getter treats Nothing and empty alike.
    ''' </summary>
    Private m_BackgroundColor As String
    Private m_RecentFiles As New StringCollection
    ''' <summary>
    ''' Defaults to 200 by 200 at the origin until loaded settings overwrite it; the position
    ''' and size properties both read and write this one field.
    ''' </summary>
    Private m_LastWindowBounds As New Rectangle(0, 0, 200, 200)
    Private m_LastWindowState As FormWindowState = FormWindowState.Normal

#Region " Filestream Setup Methods "

    ''' <summary>
    ''' Builds ApplicationData\CompanyName\ProductName, creates that folder if needed, and
    ''' returns a write stream to FILENAME inside it. FileMode.Create truncates an existing
    ''' file, so a shorter document leaves no old XML behind. The caller owns the returned
    ''' stream; the stream overload of Persist closes it.
    ''' </summary>
    Public Shared Function GetFileStreamForWriting() As Stream
        Dim settingsPath As String

        If USE_ISOLATED_STORAGE Then
            ' If running in a partially trusted environment this method will
            ' use IsolatedStorageFileStream so that you won't need 
            ' FileIOPermission. 

            ' \Documents And Settings\[user]\Application Data\[company]\[exe file name]\settings.xml
            settingsPath = Path.Combine( _
                 Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                 System.Windows.Forms.Application.CompanyName)
            settingsPath = Path.Combine(settingsPath, System.Windows.Forms.Application.ProductName)
        Else
            ' Settings are stored in { \Documents And Settings\[user]\Application Data }
            ' "\[company]\[exe file name]
            settingsPath = Path.Combine( _
                 Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                 System.Windows.Forms.Application.CompanyName)
            settingsPath = Path.Combine(settingsPath, System.Windows.Forms.Application.ProductName)
        End If

        ' CreateDirectory does nothing when the folder already exists, and it is needed on a
        ' first save because FileStream does not create missing folders.
        Directory.CreateDirectory(settingsPath)
        settingsPath = Path.Combine(settingsPath, FILENAME)

        If USE_ISOLATED_STORAGE Then
            Dim isoFile As IsolatedStorageFile
            Dim savingStream As IsolatedStorageFileStream
            isoFile = IsolatedStorageFile.GetUserStoreForAssembly()

            savingStream = New IsolatedStorageFileStream( _
                 settingsPath, _
                 FileMode.Create, _
                 FileAccess.Write, _
                 isoFile)
            Return savingStream

        Else
            Dim savingStream As FileStream
            ' FileShare.None keeps other openers out while the file is being rewritten.
            savingStream = New FileStream(settingsPath, FileMode.Create, FileAccess.Write, FileShare.None)
            Return savingStream
        End If
    End Function

    ''' <summary>
    ''' Builds the same path as the writing method but never creates the folder. If the folder
    ''' exists and the file does not, OpenOrCreate makes an empty file, and the failure comes
    ''' later from the deserializer. A missing folder makes the open itself throw. Either way
    ''' Load reports it as its ApplicationException.
    ''' </summary>
    Public Shared Function GetFileStreamForReading() As Stream
        Dim settingsPath As String

        If USE_ISOLATED_STORAGE Then
            ' If running in a partially trusted environment this method will
            ' use IsolatedStorageFileStream so that you won't need 
            ' FileIOPermission. 

            ' \Documents And Settings\[user]\Application Data\[company]\[exe file name]\settings.xml
            settingsPath = Path.Combine( _
                 Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                 System.Windows.Forms.Application.CompanyName)
            settingsPath = Path.Combine(settingsPath, System.Windows.Forms.Application.ProductName)
        Else
            ' Settings are stored in { \Documents And Settings\[user]\Application Data }
            ' "\[company]\[exe file name]
            settingsPath = Path.Combine( _
                 Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                 System.Windows.Forms.Application.CompanyName)
            settingsPath = Path.Combine(settingsPath, System.Windows.Forms.Application.ProductName)
        End If

        settingsPath = Path.Combine(settingsPath, FILENAME)

        If USE_ISOLATED_STORAGE Then
            Dim isoFile As IsolatedStorageFile
            Dim loadingStream As IsolatedStorageFileStream
            isoFile = IsolatedStorageFile.GetUserStoreForAssembly()

            loadingStream = New IsolatedStorageFileStream( _
                 settingsPath, _
                 FileMode.OpenOrCreate, _
                 FileAccess.Read, _
                 isoFile)

            Return loadingStream
        Else
            Dim loadingStream As FileStream
            loadingStream = New FileStream(settingsPath, FileMode.OpenOrCreate, FileAccess.Read, FileShare.Read)
            Return loadingStream
        End If

    End Function

#End Region

#Region " Serialization Methods "

    ''' <summary>
    ''' Wraps any failure from opening or writing in an ApplicationException that keeps the
    ''' original as its inner exception, so callers handle one exception type for save errors.
    ''' </summary>
    Public Overloads Shared Sub Persist(ByVal currentSettings As Settings)
        Try
            Dim outStream As Stream
            outStream = GetFileStreamForWriting()
            Persist(currentSettings, outStream)
        Catch ex As Exception
            Dim appEx As ApplicationException
            appEx = New ApplicationException("Could not save Settings", ex)
            Throw appEx
        End Try
    End Sub

    Public Overloads Shared Sub Persist(ByVal currentSettings As Settings, ByVal outputStream As  _
    Stream)
        Dim xmlSerial As New XmlSerializer(GetType(Settings))
        Try
            xmlSerial.Serialize(outputStream, currentSettings)
        Finally
            ' Closing here means a stream passed in by a caller cannot be written to again after
            ' this call.
            outputStream.Close()
        End Try
    End Sub

    Public Overloads Sub PersistMe()
        Persist(Me)
    End Sub

    Public Overloads Sub PersistMe(ByVal outputStream As Stream)
        Persist(Me, outputStream)
    End Sub

    ''' <summary>
    ''' Like the saving overload, any open or parse failure becomes an ApplicationException
    ''' carrying the original as its inner exception.
    ''' </summary>
    Public Overloads Shared Function Load() As Settings
        Try
            Dim inStream As Stream
            inStream = GetFileStreamForReading()
            Return Load(inStream)
        Catch ex As Exception
            Dim appEx As ApplicationException
            appEx = New ApplicationException("Could not load Settings", ex)
            Throw appEx
        End Try
    End Function

    Public Overloads Shared Function Load(ByVal inputStream As Stream) As Settings
        Dim loadedSettings As Settings
        Dim xmlSerial As New XmlSerializer(GetType(Settings))
        ' XmlSerializer calls the parameterless constructor and then the property setters, so
        ' the field initialisers supply the defaults for any element missing from the XML.
        Try
            loadedSettings = CType(xmlSerial.Deserialize(inputStream), Settings)
        Finally
            inputStream.Close()
        End Try
        Return loadedSettings
    End Function

#End Region

#Region " Rectangle, StringCollection and Color Fixes "

    ' The rectangle itself is not serialized;
    ' its location and size are serialized
    ' through LastWindowPos and LastWindowSize.

    <XmlIgnore()> Public Property LastWindowBounds() As Rectangle
        Get
            Return m_LastWindowBounds
        End Get
        Set(ByVal Value As Rectangle)
            m_LastWindowBounds = Value
        End Set
    End Property

    ''' <summary>
    ''' Carries LastWindowBounds.Location into the XML. Assigning to Location changes the stored
    ''' rectangle in place because m_LastWindowBounds is a field rather than a returned copy.
    ''' For example, setting (50, 60) on the default bounds gives (50, 60, 200, 200).
    ''' </summary>
    Public Property LastWindowPos() As Point
        Get
            Return m_LastWindowBounds.Location
        End Get
        Set(ByVal Value As Point)
            m_LastWindowBounds.Location = Value
        End Set
    End Property

    ''' <summary>
    ''' Carries the size part of the same rectangle. Deserializing the position and the size
    ''' rebuilds the full bounds whichever of the two is set first.
    ''' </summary>
    Public Property LastWindowSize() As Size
        Get
            Return m_LastWindowBounds.Size
        End Get
        Set(ByVal Value As Size)
            m_LastWindowBounds.Size = Value
        End Set
    End Property


    Public Property LastWindowState() As FormWindowState
        Get
            Return m_LastWindowState
        End Get
        Set(ByVal Value As FormWindowState)
            m_LastWindowState = Value
        End Set
    End Property

    Public Property RecentFiles() As StringCollection
        Get
            ' The getter never returns Nothing, so callers can call Contains, Remove and
            ' Insert without checking first.
            If m_RecentFiles Is Nothing Then
                m_RecentFiles = New StringCollection()
            End If
            Return m_RecentFiles
        End Get
        Set(ByVal Value As StringCollection)
            If Value Is Nothing Then
                m_RecentFiles = New StringCollection()
            Else
                m_RecentFiles = Value
            End If
        End Set
    End Property

    Public Property BackgroundColor() As String
        Get
            ' With no stored colour, reports the system Control colour in HTML form, so the
            ' form falls back to the normal face colour.
            If (m_BackgroundColor Is Nothing) OrElse (m_BackgroundColor = String.Empty) Then
                Return ColorTranslator.ToHtml(System.Drawing.Color.FromKnownColor(KnownColor.Control))
            Else
                Return m_BackgroundColor
            End If
        End Get
        Set(ByVal Value As String)
            ' A value that ColorTranslator turns into an empty colour is stored as
            ' String.Empty, which the getter then reports as the Control colour. A value such
            ' as "Red" is kept as given.
            If Not ColorTranslator.FromHtml(Value).IsEmpty Then
                m_BackgroundColor = Value
            Else
                m_BackgroundColor = String.Empty
            End If
        End Set
    End Property


#End Region


End Class
