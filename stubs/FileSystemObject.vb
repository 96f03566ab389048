' Stand-in for the Scripting.FileSystemObject COM class (Windows Script Runtime, no COM here),
' written from its callers FR_Treesize and FR_Tree2: GetFolder(path).Size, the bytes of all files
' in the folder and below it. Like Windows it takes "\" as a path separator. Linked folders are
' not followed; a folder that cannot be read throws, as the COM class does.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function GetFolder(ByVal FolderPath As String) As Folder
            Dim Pfad As String = FolderPath.Replace("\"c, Path.DirectorySeparatorChar)
            If Not Directory.Exists(Pfad) Then
                Throw New DirectoryNotFoundException(FolderPath)
            End If
            Return New Folder(New DirectoryInfo(Pfad))
        End Function
    End Class

    Public Class Folder
        Private Ordner As DirectoryInfo

        Friend Sub New(ByVal Ordner As DirectoryInfo)
            Me.Ordner = Ordner
        End Sub

        Public ReadOnly Property Size As Double
            Get
                Return Groesse(Ordner)
            End Get
        End Property

        Private Shared Function Groesse(ByVal Ordner As DirectoryInfo) As Double
            Dim Summe As Double = 0
            For Each Eintrag As FileSystemInfo In Ordner.GetFileSystemInfos()
                If (Eintrag.Attributes And FileAttributes.ReparsePoint) = 0 Then
                    If TypeOf Eintrag Is DirectoryInfo Then
                        Summe += Groesse(CType(Eintrag, DirectoryInfo))
                    Else
                        Summe += CType(Eintrag, FileInfo).Length
                    End If
                End If
            Next
            Return Summe
        End Function
    End Class

End Namespace
