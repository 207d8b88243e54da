' Saves per-folder file listings to an XML file under the local application data folder and reads
' them back. The constructor sets up the namespace and the default file path, and creates the
' company and assembly folders if they are missing. SaveFilesInfo first sets each entry's Checked
' flag from dicCheckedList, then writes every entry as one File element. LoadFilesInfo rebuilds
' dicFiles and dicCheckedList from that file, grouping entries by folder. Both log exceptions,
' store the message in strErrMsg and return False.
Imports System.Xml.Linq


Public Enum IconSize
    Small = 0
    Large = 1
End Enum
Public Class XmlFileData
    ''' <summary>
    ''' Built from the product name and shared by save and load, so a file is only read back if it
    ''' was written with the same namespace.
    ''' </summary>
    Private nspApp As XNamespace
    Private Const elmFiles As String = "Files"
    Private Const atbPrefix As String = "u"    'XMLNS
    Private Const elmFile As String = "File"
    Private Const atbFolder As String = "Folder"
    Private Const atbName As String = "Name"
    Private Const elmCreateDate As String = "CreateDate"
    Private Const elmWriteDate As String = "WriteDate"
    Private Const elmSize As String = "Size"
    Private Const elmChecked As String = "Checked"

    ''' <summary>
    ''' 処理フォルダのデータ
    ''' </summary>
    Public dicFiles As Dictionary(Of String, FileData())
    ''' <summary>
    ''' Only the keys are used, in the form Folder &amp; "\" &amp; Name; the values are always
    ''' Nothing.
    ''' </summary>
    Public dicCheckedList As Dictionary(Of String, Object)

    Public strXmlPath As String
    Public strErrMsg As String

    Public Sub New()
        Try
            Me.dicFiles = New Dictionary(Of String, FileData())
            Me.dicCheckedList = New Dictionary(Of String, Object)

            ' A string converts implicitly to XNamespace.
            Me.nspApp = "http://www." & My.Application.Info.ProductName

            Dim strAppDataPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            Dim strSavePath As String = strAppDataPath & "\" & My.Application.Info.CompanyName

            If System.IO.Directory.Exists(strSavePath) = False Then
                System.IO.Directory.CreateDirectory(strSavePath)
            End If

            ' The second level is the assembly folder, which sits under the company folder created
            ' above.
            strSavePath = strSavePath & "\" & My.Application.Info.AssemblyName
            If System.IO.Directory.Exists(strSavePath) = False Then
                System.IO.Directory.CreateDirectory(strSavePath)
            End If

            ' For example <LocalAppData>\<Company>\<Assembly>\<Assembly>.xml.
            Me.strXmlPath = strSavePath & "\" & My.Application.Info.AssemblyName & ".xml"

        Catch ex As Exception
            ' The exception is not rethrown, so if creating a folder fails, strXmlPath stays
            ' Nothing.
            My.Application.Log.WriteException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' XMLファイルを保存
    ''' </summary>
    ''' <param name="strSavePath">保存先パス(未指定の場合はアプリフォルダに保存)</param>
    Public Function SaveFilesInfo(ByVal strSavePath As String, _
                                  ByVal dicFolders As Dictionary(Of String, FileData())) As Boolean
        Try

            ' チェックの有無を設定
            For Each datFiles As FileData() In dicFolders.Values
                For Each datFile As FileData In datFiles
                    datFile.Checked = False
                    If Me.dicCheckedList.ContainsKey(datFile.Folder & "\" & datFile.Name) Then
                        datFile.Checked = True
                    End If
                Next
            Next

            ' Folders are flattened into one list of u:File elements; the only grouping kept is
            ' the unqualified Folder attribute, while Name and the child elements carry the u
            ' namespace.
            Dim elmRoot As New XElement(nspApp + elmFiles, _
                                        New XAttribute(XNamespace.Xmlns + atbPrefix, nspApp), _
                                        dicFolders.Values.SelectMany(Function(datFiles) datFiles) _
                                            .Select(Function(u) New XElement(nspApp + elmFile, _
                                                                             New XAttribute(atbFolder, u.Folder), _
                                                                             New XAttribute(nspApp + atbName, u.Name), _
                                                                             New XElement(nspApp + elmCreateDate, u.CreateDate), _
                                                                             New XElement(nspApp + elmWriteDate, u.WriteDate), _
                                                                             New XElement(nspApp + elmSize, u.Size), _
                                                                             New XElement(nspApp + elmChecked, u.Checked) _
                                                                            ) _
                                                   ) _
                                        )

            ' An empty path selects the default path set in the constructor.
            If strSavePath = "" Then
                elmRoot.Save(Me.strXmlPath)
            Else
                elmRoot.Save(strSavePath)
            End If

            Return True

        Catch ex As Exception
            My.Application.Log.WriteException(ex)
            Me.strErrMsg = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' XMLファイルを読み込み
    ''' </summary>
    Public Function LoadFilesInfo(ByRef lstFolderPath As List(Of String)) As Boolean
        Try
            ' The list is replaced before anything else. If there is no file, the method returns
            ' True with an empty list and leaves both dictionaries as they were.
            lstFolderPath = New List(Of String)

            If System.IO.File.Exists(Me.strXmlPath) = False Then
                Return True
            End If

            Dim xmlFile As XDocument = XDocument.Load(Me.strXmlPath)

            ' This query is deferred and runs each time it is enumerated below. A missing
            ' attribute gives Nothing through CStr, but a missing Size or Checked element makes
            ' CLng or CBool throw.
            Dim elements = xmlFile.Element(nspApp + elmFiles).Elements(nspApp + elmFile) _
                .Select(Function(u) New With {.Folder = CStr(u.Attribute(atbFolder)), _
                                              .Name = CStr(u.Attribute(nspApp + atbName)), _
                                              .CreateDate = CStr(u.Element(nspApp + elmCreateDate)), _
                                              .WriteDate = CStr(u.Element(nspApp + elmWriteDate)), _
                                              .Size = CLng(u.Element(nspApp + elmSize)), _
                                              .Checked = CBool(u.Element(nspApp + elmChecked))})

            ' The query first runs after these Clear calls, so a conversion error while reading
            ' entries leaves the dictionaries partly filled.
            Me.dicFiles.Clear()
            Me.dicCheckedList.Clear()
            ' Yields one item per distinct folder in first-seen order; only its Folder value is
            ' used.
            Dim grpFiles = elements.GroupBy(Function(g) g.Folder, Function(gro) gro.Folder, Function(Folder, en) New With {.Folder = Folder, .Any = en.Any})
            For Each g In grpFiles
                Dim Folder As String = g.Folder

                ' For example, entries A\x, B\y and A\z give dicFiles("A") = {x, z}, dicFiles("B")
                ' = {y} and lstFolderPath = A, B.
                Dim files = elements.Where(Function(u) u.Folder = Folder)

                If files.Count > 0 Then
                    Dim newDatFiles(files.Count - 1) As FileData

                    For iCount As Integer = 0 To files.Count - 1
                        Dim newDatFile As New FileData

                        newDatFile.Folder = Folder
                        newDatFile.Name = files(iCount).Name
                        newDatFile.CreateDate = files(iCount).CreateDate
                        newDatFile.WriteDate = files(iCount).WriteDate
                        newDatFile.Size = files(iCount).Size
                        newDatFile.Checked = files(iCount).Checked

                        ' チェックあり
                        If newDatFile.Checked = True Then
                            ' Add throws if this key is already present from a repeated file; the
                            ' load then returns False.
                            Me.dicCheckedList.Add(newDatFile.Folder & "\" & newDatFile.Name, Nothing)
                        End If

                        newDatFiles(iCount) = newDatFile
                    Next

                    ' The grouping makes each folder key distinct, so this Add does not meet a key
                    ' that is already there.
                    Me.dicFiles.Add(Folder, newDatFiles)
                    lstFolderPath.Add(Folder)
                End If

            Next

            Return True

        Catch ex As Exception
            My.Application.Log.WriteException(ex)
            Me.strErrMsg = ex.Message
            Return False
        End Try
    End Function

End Class
