' Stand-in for the Windows scripting file-system object (ProgId Scripting.FileSystemObject) that
' cf.vb creates with CreateObject: the members it calls, on this system's files.
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function FileExists(path As String) As Boolean
        Return File.Exists(path)
    End Function

    Public Sub DeleteFile(path As String)
        File.Delete(path)
    End Sub

    Public Function GetFileName(path As String) As String
        Return IO.Path.GetFileName(path)
    End Function

    Public Function GetParentFolderName(path As String) As String
        Return IO.Path.GetDirectoryName(path)
    End Function

    ''' <summary>The extension without its dot.</summary>
    Public Function GetExtensionName(path As String) As String
        Return IO.Path.GetExtension(path).TrimStart("."c)
    End Function

    Public Function GetFolder(path As String) As ScriptingItem
        Return New ScriptingItem(New DirectoryInfo(path))
    End Function

    ''' <summary>Opens a text file for reading (iomode 1, the only one cf.vb uses).</summary>
    Public Function OpenTextFile(path As String, Optional iomode As Integer = 1) As ScriptingTextStream
        Return New ScriptingTextStream(New StreamReader(path))
    End Function

End Class

''' <summary>A file or folder: its path and attributes, and a folder's files and subfolders.</summary>
Public Class ScriptingItem
    Private ReadOnly item As FileSystemInfo

    Friend Sub New(item As FileSystemInfo)
        Me.item = item
    End Sub

    Public ReadOnly Property Path As String
        Get
            Return item.FullName
        End Get
    End Property

    Public ReadOnly Property Attributes As Integer
        Get
            Return CInt(item.Attributes)
        End Get
    End Property

    Public ReadOnly Property Files As IEnumerable(Of ScriptingItem)
        Get
            Return DirectCast(item, DirectoryInfo).GetFiles().Select(Function(f) New ScriptingItem(f)).ToList()
        End Get
    End Property

    Public ReadOnly Property SubFolders As IEnumerable(Of ScriptingItem)
        Get
            Return DirectCast(item, DirectoryInfo).GetDirectories().Select(Function(d) New ScriptingItem(d)).ToList()
        End Get
    End Property
End Class

''' <summary>A text file read line by line.</summary>
Public Class ScriptingTextStream
    Private ReadOnly reader As StreamReader

    Friend Sub New(reader As StreamReader)
        Me.reader = reader
    End Sub

    Public ReadOnly Property AtEndOfStream As Boolean
        Get
            Return reader.EndOfStream
        End Get
    End Property

    Public Function ReadLine() As String
        Return reader.ReadLine()
    End Function

    Public Sub Close()
        reader.Close()
    End Sub
End Class
