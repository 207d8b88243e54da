''' <summary>
''' FileData holds one file's folder, name, creation and last-write times, size and a checked flag.
''' Each property only reads or writes its field, with no validation, so callers must fill in every
''' value themselves.
''' </summary>
Public Class FileData
    Private strFolder As String
    Private strName As String
    ''' <summary>
    ''' Both dates stay at DateTime.MinValue until they are assigned.
    ''' </summary>
    Private datCreateDate As DateTime
    Private datWriteDate As DateTime
    ''' <summary>
    ''' Kept as Long so that sizes beyond the Integer range still fit.
    ''' </summary>
    Private lngSize As Long
    ''' <summary>
    ''' Starts as False, and nothing here changes it except the Checked setter.
    ''' </summary>
    Private bolChecked As Boolean

    Public Property Folder() As String
        Get
            Return strFolder
        End Get
        Set(ByVal value As String)
            strFolder = value
        End Set
    End Property
    ''' <summary>
    ''' Name is kept apart from Folder, and no full path is built here.
    ''' </summary>
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal value As String)
            strName = value
        End Set
    End Property
    Public Property CreateDate() As DateTime
        Get
            Return datCreateDate
        End Get
        Set(ByVal value As DateTime)
            datCreateDate = value
        End Set
    End Property
    Public Property WriteDate() As DateTime
        Get
            Return datWriteDate
        End Get
        Set(ByVal value As DateTime)
            datWriteDate = value
        End Set
    End Property
    Public Property Size() As Long
        Get
            Return lngSize
        End Get
        Set(ByVal value As Long)
            lngSize = value
        End Set
    End Property
    Public Property Checked() As Boolean
        Get
            Return bolChecked
        End Get
        Set(ByVal value As Boolean)
            bolChecked = value
        End Set
    End Property


End Class
