Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

''' <summary>
''' Wraps the shell32 SHGetFileInfo call to get the icon the shell shows for a file path.
''' </summary>
Public Class IconExtractor
    '
    ' Win32 API Constants
    '
    Const SHGFI_ICON As Integer = &H100
    Const SHGFI_SMALLICON As Integer = &H1
    Const SHGFI_LARGEICON As Integer = &H0

    '
    ' Declaration of the SHGetFileInfo function.
    '
    Private Declare Ansi Function SHGetFileInfo Lib "shell32" Alias "SHGetFileInfoA" (ByVal pszPath As String, _
        ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, _
        ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As Integer
    Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Boolean

    '
    ' Declaration of the SHFILEINFO data structure.
    '
    Private Structure SHFILEINFO
        Dim hIcon As IntPtr              ' : icon 
        Dim iIcon As Integer                 ' : icoIndex 
        Dim dwAttributes As Integer          ' : SFGAO_ flags 
        ''' <summary>
        ''' Fixed lengths of 260 and 80 keep the marshalled layout the same size as the native
        ''' structure, which is passed below as cbFileInfo.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260), VBFixedString(260)> Dim szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80), VBFixedString(80)> Dim szTypeName As String
    End Structure

    Public Function Extract(ByVal File As String, ByVal Size As IconSize) As Icon
        Dim sfi As New SHFILEINFO()
        Dim flags As Integer

        Select Case Size
            Case IconSize.Large
                ' SHGFI_LARGEICON is zero, so SHGFI_ICON alone selects the large icon.
                flags = SHGFI_ICON
            Case Else
                ' Any size other than Large gets the small icon.
                flags = SHGFI_SMALLICON Or SHGFI_ICON
        End Select

        ' The return value is not checked; when nothing is found, hIcon keeps its initial
        ' IntPtr.Zero and the application icon stands in.
        SHGetFileInfo(File, 0, sfi, Marshal.SizeOf(sfi), flags)
        If sfi.hIcon = IntPtr.Zero Then Return SystemIcons.Application

        ' The icon is copied so that the shell's handle can be destroyed.
        Using objIcon As Icon = Drawing.Icon.FromHandle(sfi.hIcon)
            Extract = CType(objIcon.Clone(), Icon)
        End Using
        DestroyIcon(sfi.hIcon)
    End Function

    Public Function Extract(ByVal File As String) As Icon
        Return Extract(File, IconSize.Small)
    End Function
End Class
