''' <summary>
''' Holds the program's user and window-layout settings as public fields, so other code can read and
''' change them directly. The constructor fills the fields from the constants below, and ReadConfig
''' then copies each My.Settings value into its field, splitting the three list settings on
''' ListSeparator. SaveConfig does the reverse: it joins those lists through ListToString, writes
''' every field back, and calls My.Settings.Save once at the end. Each method that can fail logs the
''' exception, puts its message in strError, and returns False.
''' </summary>
Public Class Config

    'default value
    Private Const DefaultSeekStartup As Boolean = False
    Private Const DefaultSeekAuto As Boolean = False
    Private Const DefaultSeekInterval As Integer = 0
    Private Const DefaultThumbnailSize As Integer = 100
    ''' <summary>
    ''' This constant and the next are Public, so code outside the class can reuse these splitter
    ''' positions.
    ''' </summary>
    Public Const DefaultSysFolderSplitter As Integer = 200
    Public Const DefaultSysLogSplitter As Integer = 100
    Private Const DefaultSysWinHeight As Integer = 0
    Private Const DefaultSysWinWidth As Integer = 0
    Private Const DefaultSysFileListFrom As Date = #12:00:00 AM#
    Private Const DefaultSysFileListTo As Date = #12:00:00 AM#
    Private Const DefaultSysFileListExtention As String = ""
    Private Const DefaultSysFileListCheckedOnly As Boolean = False
    Private Const DefaultSysStatusBar As Boolean = True
    Private Const DefaultSysLog As Boolean = True
    Private Const DefaultSysFolder As Boolean = True
    Private Const DefaultSysClmPathWidth As Integer = 300
    Private Const DefaultSysClmNameWidth As Integer = 100
    Private Const DefaultSysClmSizeWidth As Integer = 70
    Private Const DefaultSysClmTypeWidth As Integer = 70
    Private Const DefaultSysClmWriteDateWidth As Integer = 200


    Public Enum FileListView
        Thumbnail
        List
    End Enum

    ''' <summary>
    ''' Joins list items when saving and splits them when reading, so a stored value "C:\A|C:\B"
    ''' becomes two folders. An item that itself contains this character comes back as several
    ''' items.
    ''' </summary>
    Private Const ListSeparator As String = "|"

    'user value
    Public lstTopFolder As List(Of String)
    Public lstExclusion As List(Of String)
    ''' <summary>
    ''' Set only by the constructor, because ReadConfig and SaveConfig neither read nor write it, so
    ''' it stays at DefaultThumbnailSize (100).
    ''' </summary>
    Public intThumbnailSize As Int32
    Public bolSeekStartup As Boolean
    Public bolSeekAuto As Boolean
    Public intSeekInterval As Integer
    Public lstFileExt As List(Of String)

    ''' <summary>
    ''' Holds the message of the last failure. Only the constructor clears it, so it still shows an
    ''' old error after a later call succeeds.
    ''' </summary>
    Public strError As String

    ''' <summary>
    ''' The constructor does not set this field or strSysSeekPoint, so until ReadConfig runs they
    ''' hold Date's default value and Nothing.
    ''' </summary>
    Public datSysSeekDate As Date
    Public strSysSeekPoint As String

    Public intSysFolderSplitter As Integer
    Public intSysLogSplitter As Integer
    Public intSysWinHeight As Integer
    Public intSysWinWidth As Integer

    Public datSysFileListFrom As Date
    Public datSysFileListTo As Date
    Public strSysFileListExtention As String
    Public bolSysFileListCheckedOnly As Boolean

    Public bolSysStatusBar As Boolean
    Public bolSysLog As Boolean
    Public bolSysFolder As Boolean
    Public intSysClmPathWidth As Integer
    Public intSysClmNameWidth As Integer
    Public intSysClmSizeWidth As Integer
    Public intSysClmTypeWidth As Integer
    Public intSysClmWriteDateWidth As Integer


    Public Sub New()

        Try

            lstTopFolder = New List(Of String)
            lstExclusion = New List(Of String)
            intThumbnailSize = DefaultThumbnailSize
            bolSeekStartup = DefaultSeekStartup
            bolSeekAuto = DefaultSeekAuto
            intSeekInterval = DefaultSeekInterval
            lstFileExt = New List(Of String)

            intSysFolderSplitter = DefaultSysFolderSplitter
            intSysLogSplitter = DefaultSysLogSplitter
            intSysWinHeight = DefaultSysWinHeight
            intSysWinWidth = DefaultSysWinWidth
            ' These fields are assigned Nothing, which for Date is Date.MinValue, rather than the
            ' DefaultSysFileList constants.
            datSysFileListFrom = Nothing
            datSysFileListTo = Nothing
            strSysFileListExtention = DefaultSysFileListExtention
            bolSysFileListCheckedOnly = DefaultSysFileListCheckedOnly
            bolSysStatusBar = DefaultSysStatusBar
            bolSysLog = DefaultSysLog
            bolSysFolder = DefaultSysFolder

            intSysClmPathWidth = DefaultSysClmPathWidth
            intSysClmNameWidth = DefaultSysClmNameWidth
            intSysClmSizeWidth = DefaultSysClmSizeWidth
            intSysClmTypeWidth = DefaultSysClmTypeWidth
            intSysClmWriteDateWidth = DefaultSysClmWriteDateWidth

            strError = ""

        Catch ex As Exception
            My.Application.Log.WriteException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the constructor defaults with the stored values. If a read throws partway
    ''' through, the fields already read keep their new values and the rest keep their earlier
    ''' values.
    ''' </summary>
    Public Function ReadConfig() As Boolean

        Try
            ' Split always returns at least one element, so each list gets at least one entry even
            ' when the stored string has no separator.
            lstTopFolder = Split(My.Settings.TopFolder, ListSeparator).ToList()
            lstExclusion = Split(My.Settings.Exclusion, ListSeparator).ToList()
            lstFileExt = Split(My.Settings.FileExt, ListSeparator).ToList()
            intSeekInterval = My.Settings.SeekInterval
            bolSeekStartup = My.Settings.SeekStartup
            bolSeekAuto = My.Settings.SeekAuto

            datSysSeekDate = My.Settings.sysSeekDate
            ' The setting name sysSeepPoint is kept as it stands, and SaveConfig writes to the
            ' same name, so both methods use the same stored value.
            strSysSeekPoint = My.Settings.sysSeepPoint
            intSysFolderSplitter = My.Settings.sysFolderSplitter
            intSysLogSplitter = My.Settings.sysLogSplitter
            intSysWinHeight = My.Settings.sysWinHeight
            intSysWinWidth = My.Settings.sysWinWidth
            datSysFileListFrom = My.Settings.sysFileListFrom
            datSysFileListTo = My.Settings.sysFileListTo
            strSysFileListExtention = My.Settings.sysFileListExtention
            bolSysFileListCheckedOnly = My.Settings.sysFileListCheckedOnly
            bolSysStatusBar = My.Settings.sysStatusBar
            bolSysLog = My.Settings.sysLog
            bolSysFolder = My.Settings.sysFolder
            intSysClmPathWidth = My.Settings.sysClmPathWidth
            intSysClmNameWidth = My.Settings.sysClmNameWidth
            intSysClmSizeWidth = My.Settings.sysClmSizeWidth
            intSysClmTypeWidth = My.Settings.sysClmTypeWidth
            intSysClmWriteDateWidth = My.Settings.sysClmWriteDateWidth

            Return True
        Catch ex As Exception
            My.Application.Log.WriteException(ex)
            strError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Copies every field into My.Settings. Nothing reaches storage until My.Settings.Save runs at
    ''' the end.
    ''' </summary>
    Public Function SaveConfig() As Boolean

        Try

            ' This one variable is passed ByRef to all three ListToString calls. That is safe
            ' because ListToString resets it to "" before building each string.
            Dim tmpString As String = ""
            ' An early return here skips My.Settings.Save. Values already assigned to My.Settings
            ' stay changed in memory but are not written to storage.
            If ListToString(lstTopFolder, tmpString) = False Then Return False
            My.Settings.TopFolder = tmpString
            If ListToString(lstExclusion, tmpString) = False Then Return False
            My.Settings.Exclusion = tmpString
            If ListToString(lstFileExt, tmpString) = False Then Return False
            My.Settings.FileExt = tmpString
            My.Settings.SeekInterval = intSeekInterval
            My.Settings.SeekStartup = bolSeekStartup
            My.Settings.SeekAuto = bolSeekAuto
            My.Settings.sysSeekDate = datSysSeekDate
            My.Settings.sysSeepPoint = strSysSeekPoint
            My.Settings.sysFolderSplitter = intSysFolderSplitter
            My.Settings.sysLogSplitter = intSysLogSplitter
            My.Settings.sysWinHeight = intSysWinHeight
            My.Settings.sysWinWidth = intSysWinWidth
            My.Settings.sysFileListFrom = datSysFileListFrom
            My.Settings.sysFileListTo = datSysFileListTo
            My.Settings.sysFileListExtention = strSysFileListExtention
            My.Settings.sysFileListCheckedOnly = bolSysFileListCheckedOnly
            My.Settings.sysStatusBar = bolSysStatusBar
            My.Settings.sysLog = bolSysLog
            My.Settings.sysFolder = bolSysFolder
            My.Settings.sysClmPathWidth = intSysClmPathWidth
            My.Settings.sysClmNameWidth = intSysClmNameWidth
            My.Settings.sysClmSizeWidth = intSysClmSizeWidth
            My.Settings.sysClmTypeWidth = intSysClmTypeWidth
            My.Settings.sysClmWriteDateWidth = intSysClmWriteDateWidth
            My.Settings.Save()

            Return True

        Catch ex As Exception
            My.Application.Log.WriteException(ex)
            strError = ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds strData in place and returns success. A Nothing list makes For Each throw, and the
    ''' Catch turns that into False with strError set.
    ''' </summary>
    Private Function ListToString(ByVal lstData As List(Of String), ByRef strData As String) As Boolean

        Try
            strData = ""
            For Each item As String In lstData
                ' A separator goes in only once strData holds text, so ["C:\A","C:\B"] gives
                ' "C:\A|C:\B". Leading empty items vanish, so ["","x"] gives just "x".
                If strData <> "" Then strData &= ListSeparator
                strData &= item
            Next
            Return True
        Catch ex As Exception
            My.Application.Log.WriteException(ex)
            strError = ex.Message
            Return False
        End Try

    End Function

End Class
