''' <summary>
''' Holds one file's path, name, size and write date beside the lblName and lblSize labels.
''' </summary>
Public Class ThumbnailBox

#Region "Event"
    Public Event ClickBox As EventHandler
#End Region

#Region "Property"
    Dim strPath As String
    Dim strName As String
    ''' <summary>
    ''' Long, so sizes past Integer's 2,147,483,647 limit still fit.
    ''' </summary>
    Dim lngSize As Long
    Dim datWriteDate As DateTime
    Dim intSizePic As Integer

    ''' <summary>
    ''' These setters only store the value; nothing in this class copies it to the labels, which
    ''' keep their designer text.
    ''' </summary>
    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(ByVal Value As String)
            strPath = Value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            strName = Value
        End Set
    End Property
    Public Property FileSize() As Long
        Get
            Return lngSize
        End Get
        Set(ByVal Value As Long)
            lngSize = Value
        End Set
    End Property
    Public Property WriteDate() As DateTime
        Get
            Return datWriteDate
        End Get
        Set(ByVal Value As DateTime)
            datWriteDate = Value
        End Set
    End Property
    Public Property SizePic() As Integer
        Get
            Return intSizePic
        End Get
        Set(ByVal Value As Integer)
            intSizePic = Value
        End Set
    End Property
#End Region

#Region "Method"
    Public Function View()
        Try
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
End Class
