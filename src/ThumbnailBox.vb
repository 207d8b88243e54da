''' <summary>
''' Shows one file as a box with its name, byte size and a square picture. Callers set Path,
''' FileName, FileSize and SizePic, then call View, which fills the controls and sizes the box
''' around them. A click on the box or any of its three child controls is raised as ClickBox, with
''' the box as sender.
''' </summary>
Public Class ThumbnailBox

#Region "Event"
    Public Event ClickBox As EventHandler
#End Region

#Region "Property"
    Dim strPath As String
    Dim strName As String
    Dim lngSize As Long
    Dim datWriteDate As DateTime
    Dim intSizePic As Integer

    ''' <summary>
    ''' These setters only store the value; View() copies it to the labels and the picture.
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
    ''' <summary>
    ''' Shows the name and size, and below them a picture SizePic pixels square: the file itself,
    ''' scaled down, when it loads as an image, else its large icon.
    ''' </summary>
    Public Function View()
        Try
            Me.lblName.Text = strName
            Me.lblSize.Text = Format(lngSize, "#,0")
            Me.picThumb.Size = New Size(intSizePic, intSizePic)
            Try
                Using objImage As Image = Image.FromFile(strPath)
                    ' The longer side is fitted into SizePic and never enlarged: a 400x200 image
                    ' with SizePic 100 gives a scale of 0.25, so 100x50, while a 50x30 image stays
                    ' 50x30; Math.Max(1, ...) keeps very thin images at least one pixel wide.
                    Dim dblScale As Double = Math.Min(1, intSizePic / Math.Max(objImage.Width, objImage.Height))
                    Me.picThumb.Image = New Bitmap(objImage, Math.Max(1, CInt(objImage.Width * dblScale)), Math.Max(1, CInt(objImage.Height * dblScale)))
                End Using
            Catch ex As Exception
                ' Any load failure, such as a file that is not an image or a missing path, falls
                ' back to the file's large shell icon.
                Me.picThumb.Image = New IconExtractor().Extract(strPath, IconSize.Large).ToBitmap()
            End Try
            ' The width is the widest of the picture and the two labels plus 20, and the height
            ' ends 10 below the picture.
            Me.Size = New Size(Math.Max(intSizePic, Math.Max(Me.lblName.Width, Me.lblSize.Width)) + 20, Me.picThumb.Bottom + 10)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub ThumbnailBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, lblName.Click, lblSize.Click, picThumb.Click
        RaiseEvent ClickBox(Me, e)
    End Sub
#End Region
End Class
