' Stand-in for updateSystemDotNet (the updater component, not served here), written from its
' callers in FR_Settings_Update. The update address is a setting: the environment variable
' LORRITRA_UPDATE_URL, when set, replaces the designer's updateUrl, so a try or a test points it
' at a folder or a server on this machine. Without it no address is called and no update is found.
' The update list is the text file "updates.txt" at that address, one release a line:
'   <version><TAB><package file name>
' A package is a zip file; applyUpdate extracts it into the program's folder.
Imports System.ComponentModel
Imports System.Net
Imports System.Threading

Namespace Global.updateSystemDotNet

    Public Enum Languages
        English
        German
    End Enum

    Public Class releaseFilterSettings
        Public Property checkForAlpha As Boolean
        Public Property checkForBeta As Boolean
        Public Property checkForFinal As Boolean = True
    End Class

    Public Class releaseInfoSettings
        Public Property Version As String = ""
    End Class

    Public Class updatePackage
        Public Property releaseInfo As New releaseInfoSettings
        Public Property fileName As String
    End Class

    Public Class updateResult
        Public Property newUpdatePackages As New List(Of updatePackage)
    End Class

    Public Class updateController
        Inherits Component

        Public Property applicationLocation As String = ""
        Public Property autoCloseHostApplication As Boolean
        Public Property Language As Languages
        Public Property projectId As String
        Public Property proxyUrl As String
        Public Property proxyUsername As String
        Public Property proxyPassword As String
        Public Property publicKey As String
        Public Property releaseFilter As New releaseFilterSettings
        Public Property releaseInfo As New releaseInfoSettings
        Public Property requestElevation As Boolean
        Public Property retrieveHostVersion As Boolean
        Public Property updateUrl As String
        Public ReadOnly Property currentUpdateResult As New updateResult

        Public Event updateFound As EventHandler(Of updateSystemDotNet.appEventArgs.updateFoundEventArgs)

        Private downloaded As New List(Of String)

        Private Function Adresse() As String
            Return Environment.GetEnvironmentVariable("LORRITRA_UPDATE_URL")
        End Function

        ' The stand-in is compiled into the program, so its own assembly is the program.
        Private Function Zielordner() As String
            If applicationLocation <> "" Then Return applicationLocation
            Return System.IO.Path.GetDirectoryName(GetType(updateController).Assembly.Location)
        End Function

        Private Function Programmversion() As Version
            If retrieveHostVersion OrElse releaseInfo.Version = "" Then Return GetType(updateController).Assembly.GetName().Version
            Return New Version(releaseInfo.Version)
        End Function

        Private Function Url(ByVal name As String) As String
            Return Adresse().TrimEnd("/"c) & "/" & name
        End Function

        ''' <summary>
        ''' Reads the update list and keeps every release newer than the program's version.
        ''' Raises updateFound on the caller's thread when there is one.
        ''' </summary>
        Public Sub checkForUpdates()
            currentUpdateResult.newUpdatePackages.Clear()
            If String.IsNullOrEmpty(Adresse()) Then Return
            Dim liste As String
            Using client As New WebClient
                liste = client.DownloadString(Url("updates.txt"))
            End Using
            For Each zeile As String In liste.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim teile() As String = zeile.Split(ControlChars.Tab)
                If teile.Length < 2 Then Continue For
                If New Version(teile(0).Trim) > Programmversion() Then
                    Dim paket As New updatePackage With {.fileName = teile(1).Trim}
                    paket.releaseInfo.Version = teile(0).Trim
                    currentUpdateResult.newUpdatePackages.Add(paket)
                End If
            Next
            currentUpdateResult.newUpdatePackages.Sort(Function(a, b) New Version(a.releaseInfo.Version).CompareTo(New Version(b.releaseInfo.Version)))
        End Sub

        Public Sub checkForUpdatesAsync()
            Dim context As SynchronizationContext = SynchronizationContext.Current
            Dim worker As New Thread(Sub()
                                         Try
                                             checkForUpdates()
                                         Catch ex As Exception
                                             Return
                                         End Try
                                         If currentUpdateResult.newUpdatePackages.Count = 0 Then Return
                                         Dim args As New updateSystemDotNet.appEventArgs.updateFoundEventArgs
                                         If context Is Nothing Then
                                             RaiseEvent updateFound(Me, args)
                                         Else
                                             context.Post(Sub(state) RaiseEvent updateFound(Me, args), Nothing)
                                         End If
                                     End Sub)
            worker.IsBackground = True
            worker.Start()
        End Sub

        ''' <summary>
        ''' Downloads the newest package found by the last check into the temp folder.
        ''' </summary>
        Public Sub downloadUpdates()
            downloaded.Clear()
            If currentUpdateResult.newUpdatePackages.Count = 0 Then Return
            Dim paket As updatePackage = currentUpdateResult.newUpdatePackages(currentUpdateResult.newUpdatePackages.Count - 1)
            Dim datei As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), paket.fileName)
            Using client As New WebClient
                client.DownloadFile(Url(paket.fileName), datei)
            End Using
            downloaded.Add(datei)
        End Sub

        ''' <summary>
        ''' Extracts the downloaded package into the program's folder, overwriting its files.
        ''' </summary>
        Public Sub applyUpdate()
            For Each datei As String In downloaded
                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(datei)
                    zip.ExtractAll(Zielordner(), Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                End Using
            Next
            downloaded.Clear()
        End Sub
    End Class
End Namespace

Namespace Global.updateSystemDotNet.appEventArgs
    Public Class updateFoundEventArgs
        Inherits EventArgs
    End Class
End Namespace
