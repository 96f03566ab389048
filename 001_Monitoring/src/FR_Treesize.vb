' Lists the subfolders and files of the folder in Scan_Folder in a ListView, biggest first, with
' folders above files. The Load handler calls Listview_fuellen, which blanks the two row tables
' dira and filea and fills dira with visible subfolders sized by FolderSize. It then bubble-sorts
' dira with sortieren_directory and adds its rows in MB, then does the same for files with filea
' and sortieren_file, and finally colours the folder rows. Scan_Folder is the shared state: the
' caller sets it before the form loads, and activating a folder row or pressing the up button
' changes it and refills the list.
Imports System.IO

Public Class FR_Treesize
    ''' <summary>
    ''' Rows hold the full path, name, size in bytes as text, and last write date. An empty name
    ''' marks the end of the filled rows.
    ''' </summary>
    Dim dira(10000, 3) As String
    ''' <summary>
    ''' Same four-column layout as dira, but for the files directly inside the current folder;
    ''' column 2 holds the file length in bytes as text, and the sort reads it back as a number.
    ''' </summary>
    Dim filea(100000, 3) As String
    ''' <summary>
    ''' Folder currently shown; it must hold a path before the form loads, because Load passes it
    ''' straight to Listview_fuellen, and the navigation handlers rewrite it.
    ''' </summary>
    Public Scan_Folder As String
    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Sums FileInfo.Length over every file Directory.GetFiles returns for the pattern and option,
    ''' and returns either the raw Long or, with GetIdealSize, a text with a unit suffix. Nothing is
    ''' caught here, so an exception thrown while enumerating reaches the caller.
    ''' </summary>
    Public Function GetFolderSize(ByVal path As String, Optional searchpattern As String = "*.*", Optional searchoption As SearchOption = SearchOption.AllDirectories, Optional GetIdealSize As Boolean = False) As Object
        'function to return on a string the size of your directory
        'path is the root of your searchPath
        'searchpattern is what you are looking for, see on windows search.. *.* wil return all
        'searchoption is if you want to search recursively

        Dim size As Long = 0

        For Each FILE As String In Directory.GetFiles(path, searchpattern, searchoption)
            'use filesystem class to create an obj referring to the current file looped
            Dim objFile As New FileInfo(FILE)
            'add the bytesize of the file
            size += objFile.Length
        Next FILE

        'get ideal size, need redim if you need more precision (less number on the end)
        If GetIdealSize = True Then
            ' The first matching case wins. For example, 1536 bytes is over 1024 but not over
            ' 1048576, so the result is 1536/1024 = 1.5 and "1.5KB". Exactly 1024 matches neither
            ' "> 1024" nor "< 1024" and falls to Case Else as "1024Byte". The "/" operator yields
            ' a Double, so the digits are not rounded.
            Select Case size
                Case Is > 1099511627776
                    Return ((size / 1024) / 1024) / 1024 / 1024 & "TB"
                Case Is > 1073741824
                    Return ((size / 1024) / 1024) / 1024 & "GB"
                Case Is > 1048576
                    Return ((size / 1024) / 1024) & "MB"
                Case Is > 1024
                    Return (size / 1024) & "KB"
                Case Is < 1024
                    Return size & "Byte"
                Case Else
                    Return size & "Byte"
            End Select
        Else
            ' The Long comes back boxed in an Object, so callers must convert it themselves.
            Return size
        End If

    End Function

    ''' <summary>
    ''' Plain byte total of all files below path, recursing with the "*" pattern; any exception from
    ''' Directory.GetFiles propagates to the caller.
    ''' </summary>
    Public Function GetDirectorySize(ByVal path As String) As Long
        Dim Filenames As String() = Directory.GetFiles(path, "*", SearchOption.AllDirectories)
        Dim total_size As Long = 0
        For Each name As String In Filenames
            Dim info As New FileInfo(name)
            total_size += info.Length
        Next

        Return total_size

    End Function


    ''' <summary>
    ''' Size through the Scripting FileSystemObject. If a subfolder cannot be read, the size is
    ''' summed from the files and subfolders that can be; a folder that cannot be listed gives 0.
    ''' </summary>
    Public Function FolderSize(strFolder As String) As Double
        'Object-Variables
        Dim objFSO As Scripting.FileSystemObject
        Dim objFolder As Scripting.Folder

        'Object erzeugen
        objFSO = New Scripting.FileSystemObject

        'Pfad ggf. um Trennzeichen erweitern.
        If strFolder.Substring(strFolder.Length - 1, 1) <> IO.Path.DirectorySeparatorChar Then
            ' Adds a trailing path separator so GetFolder receives a folder path.
            strFolder += IO.Path.DirectorySeparatorChar
        End If

        'Falls Ordner nicht existiert oder nicht zugegriffen werden kann: FEHLER!
        Try
            ' Any exception from GetFolder or from reading Size lands in the Catch below, which
            ' sums the folder by hand instead.
            objFolder = objFSO.GetFolder(strFolder)
            strFolder += IO.Path.DirectorySeparatorChar
            'Größe des Ordners ermitteln.
            FolderSize = objFolder.Size
        Catch ex As Exception
            Try
                ' FolderSize is the function's own return variable and starts at 0, so the files
                ' directly in this folder are added to it first. If GetFiles succeeds but
                ' GetDirectories then throws, the file total already added is kept and returned.
                For Each objFile As IO.FileInfo In New IO.DirectoryInfo(strFolder).GetFiles()
                    FolderSize += objFile.Length
                Next
                For Each objSubfolder As IO.DirectoryInfo In New IO.DirectoryInfo(strFolder).GetDirectories()
                    ' Each subfolder goes back through FolderSize, so it first tries the
                    ' FileSystemObject again and only walks by hand on failure. Reparse points
                    ' such as junctions are skipped, so a link back up the tree cannot loop or
                    ' count bytes twice.
                    If (objSubfolder.Attributes And FileAttributes.ReparsePoint) = 0 Then FolderSize += FolderSize(objSubfolder.FullName)
                Next
            Catch
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Builds a quoted Explorer command from the selected node's text and runs it with Shell. The
    ''' sender is late-bound, so any control passed here needs a selectednode property. A node whose
    ''' text equals Scan_Folder opens the folder itself with a trailing separator; any other node is
    ''' combined with Scan_Folder.
    ''' </summary>
    Private Sub TV_DoubleClick(sender As Object, e As EventArgs)
        Dim folder As String = "explorer "

        If sender.selectednode.text <> Scan_Folder Then
            folder += """" & IO.Path.Combine(Scan_Folder, sender.selectednode.text) & """"
        Else
            folder += """" & Scan_Folder & IO.Path.DirectorySeparatorChar & """"
        End If

        Shell(folder, AppWinStyle.NormalFocus)

    End Sub

    ''' <summary>
    ''' First fill of the list; everything shown comes from the Scan_Folder value present at load
    ''' time.
    ''' </summary>
    Private Sub FR_Treesize_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Listview_fuellen(Scan_Folder)
    End Sub

    ''' <summary>
    ''' Bubble sort of filea, largest first, by column 2 converted from text to Double. Each pass
    ''' walks rows until the first empty name and swaps neighbours that are out of order. Passes
    ''' repeat until one pass makes no swap. For sizes 5, 20, 3: pass one swaps to 20, 5, 3 and sets
    ''' sort, then pass two swaps nothing and the loop ends.
    ''' </summary>
    Private Sub sortieren_file()
        Dim i = 0
        Dim sort As Boolean = True
        Dim Size1 As Double = 0
        Dim Size2 As Double = 0
        ' Only row 0 is used, as scratch space for the row being swapped.
        Dim temp(1, 4) As String
        While sort = True
            i = 0
            sort = False
            While filea(i, 0) <> ""
                Size1 = 0
                Size2 = 0
                ' The last filled row is not compared with the blank row after it, whose empty
                ' size text would not convert to a number.
                If filea(i + 1, 0) <> "" Then
                    Size1 = filea(i, 2)
                    Size2 = filea(i + 1, 2)
                    If Size1 < Size2 Then
                        temp(0, 0) = filea(i, 0)
                        temp(0, 1) = filea(i, 1)
                        temp(0, 2) = filea(i, 2)
                        temp(0, 3) = filea(i, 3)

                        filea(i, 0) = filea(i + 1, 0)
                        filea(i, 1) = filea(i + 1, 1)
                        filea(i, 2) = filea(i + 1, 2)
                        filea(i, 3) = filea(i + 1, 3)

                        filea(i + 1, 0) = temp(0, 0)
                        filea(i + 1, 1) = temp(0, 1)
                        filea(i + 1, 2) = temp(0, 2)
                        filea(i + 1, 3) = temp(0, 3)
                        sort = True
                    End If
                End If
                i = i + 1
            End While
        End While
    End Sub

    ''' <summary>
    ''' Same descending bubble sort as sortieren_file, applied to dira, whose column 2 is the text
    ''' form of the Double returned by FolderSize.
    ''' </summary>
    Private Sub sortieren_directory()
        Dim i = 0
        Dim sort As Boolean = True
        Dim Size1 As Double = 0
        Dim Size2 As Double = 0
        Dim temp(1, 4) As String
        While sort = True
            i = 0
            sort = False
            While dira(i, 0) <> ""
                Size1 = 0
                Size2 = 0
                If dira(i + 1, 0) <> "" Then
                    Size1 = dira(i, 2)
                    Size2 = dira(i + 1, 2)
                    If Size1 < Size2 Then
                        temp(0, 0) = dira(i, 0)
                        temp(0, 1) = dira(i, 1)
                        temp(0, 2) = dira(i, 2)
                        temp(0, 3) = dira(i, 3)

                        dira(i, 0) = dira(i + 1, 0)
                        dira(i, 1) = dira(i + 1, 1)
                        dira(i, 2) = dira(i + 1, 2)
                        dira(i, 3) = dira(i + 1, 3)

                        dira(i + 1, 0) = temp(0, 0)
                        dira(i + 1, 1) = temp(0, 1)
                        dira(i + 1, 2) = temp(0, 2)
                        dira(i + 1, 3) = temp(0, 3)
                        sort = True
                    End If

                End If

                i = i + 1
            End While
        End While
    End Sub


    ''' <summary>
    ''' Refills the ListView for Folder in two blocks, folders then files, each sorted by size
    ''' descending. The tables are blanked first, because the sorts stop at the first empty name and
    ''' stale rows from the previous folder would otherwise be sorted and shown.
    ''' </summary>
    Private Sub Listview_fuellen(Folder As String)
        Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(Folder)

        ListView1.Items.Clear()
        Dim item As ListViewItem = Nothing
        Dim subitems As ListViewItem.ListViewSubItem()
        Dim Size As Double = 0
        Dim ij As Integer = 0
        ' Clears every row. The sort stops at the first empty name, so the row after the last
        ' entry must be blank.
        While ij <= dira.GetUpperBound(0)
            dira(ij, 0) = ""
            dira(ij, 1) = ""
            dira(ij, 2) = ""
            dira(ij, 3) = ""
            ij = ij + 1
        End While
        ij = 0
        While ij < 99999
            filea(ij, 0) = ""
            filea(ij, 1) = ""
            filea(ij, 2) = ""
            filea(ij, 3) = ""
            ij = ij + 1
        End While

        ' Counts filled dira rows; the same variable is reset later to count filea rows, and the
        ' display loops run only to that count.
        Dim i As Integer = 0

        Try
            ' GetDirectories throws if the folder cannot be listed; the Catch at the end then
            ' shows the message and the ListView stays as cleared above.
            For Each file As IO.DirectoryInfo In dir.GetDirectories()
                ' Only the Hidden attribute is tested, so hidden folders are left out and every
                ' other folder is listed.
                If (file.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                    dira(i, 0) = file.FullName
                    dira(i, 1) = file.Name
                    ' A subfolder that cannot be read leaves its bytes out of the size.
                    dira(i, 2) = FolderSize(file.FullName)
                    ' The last write date goes into the column headed "Last Modified".
                    dira(i, 3) = file.LastWriteTime.ToShortDateString
                    i = i + 1
                End If

            Next

            sortieren_directory()

            For j = 0 To i - 1
                item = New ListViewItem(dira(j, 1))
                ' Bytes become MB with two decimals. For example, 1500000 bytes / 1024 / 1024 is
                ' 1.4305..., which is shown as "1.43 MB".
                Size = dira(j, 2) / 1024 / 1024
                Size = Math.Round(Size, 2)
                ' These become SubItems 1 to 3 after the item text at index 0, so the kind text
                ' sits at SubItems(2), which color_dir tests.
                subitems = New ListViewItem.ListViewSubItem() {New ListViewItem.ListViewSubItem(item, Size & " MB"), _
                                                         New ListViewItem.ListViewSubItem(item, "Directory"), _
                                                     New ListViewItem.ListViewSubItem(item, dira(j, 3))}
                item.SubItems.AddRange(subitems)
                ListView1.Items.Add(item)

            Next
            ' The file loop reuses i as its row count; l is an Integer and starts at 0 without an
            ' explicit assignment.
            i = 0
            Dim l As Integer
            For Each file As IO.FileInfo In dir.GetFiles()

                If (file.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                    Dim Type = "File"
                    Dim Typ = 3

                    ' The key is the text after the last dot, lowercased. A name with no dot
                    ' splits into one part, the whole name, which usually falls to Case Else.
                    Select Case file.FullName.Split(".").LastOrDefault.ToLower()

                        Case "dll"
                            Type = "Dynamic Link Library"
                            Typ = 10

                        Case "sys"
                            Type = "System File"
                            Typ = 10

                        Case "exe"
                            Type = "Executable"
                            Typ = 2
                        Case "jar"
                            Type = "Executable"
                            Typ = 2
                        Case "dat"
                            Type = "Data File"
                        Case "ini"
                            Type = "INI File"
                            Typ = 6
                        Case "bat"
                            Type = "Batch File"
                            Typ = 13
                        Case "cmd"
                            Type = "Command File"
                            Typ = 14
                        Case "txt"
                            Type = "Document"
                            Typ = 1
                        Case "html"
                            Type = "Document"
                            Typ = 1
                        Case "css"
                            Type = "Document"
                            Typ = 1
                        Case "rtf"
                            Type = "Document"
                            Typ = 1
                        Case "text"
                            Type = "Document"
                            Typ = 1
                        Case "log"
                            Type = "Document"
                            Typ = 1
                        Case "yml"
                            Type = "Document"
                            Typ = 1
                        Case "xml"
                            Type = "Document"
                            Typ = 1
                        Case "zip"
                            Type = "Compressed File"
                            Typ = 0
                        Case "rar"
                            Type = "Compressed File"
                            Typ = 15
                        Case "7z"
                            Type = "Compressed File"
                            Typ = 0

                        Case "pak"
                            Type = "Compressed File"
                            Typ = 0
                        Case "rpf"
                            Type = "Compressed File"
                            Typ = 0

                        Case "bin"
                            Type = "System Image"
                            Typ = 9
                        Case "iso"
                            Type = "System Image"
                            Typ = 9
                        Case "img"
                            Type = "System Image"
                            Typ = 9
                        Case "dmg"
                            Type = "System Image"
                            Typ = 9

                        Case "bmp"
                            Type = "Image"
                            Typ = 8
                        Case "jpg"
                            Type = "Image"
                            Typ = 8
                        Case "png"
                            Type = "Image"
                            Typ = 8
                        Case "gif"
                            Type = "Image"
                            Typ = 8
                        Case "tiff"
                            Type = "Image"
                            Typ = 8
                        Case "jpeg"
                            Type = "Image"
                            Typ = 8
                        Case "ico"
                            Type = "Image"
                            Typ = 8
                        Case "jfif"
                            Type = "Image"
                            Typ = 8

                        Case "mp4"
                            Type = "Video"
                            Typ = 12
                        Case "webm"
                            Type = "Video"
                            Typ = 12
                        Case "3gp"
                            Type = "Video"
                            Typ = 12
                        Case "m4v"
                            Type = "Video"
                            Typ = 12
                        Case "flv"
                            Type = "Video"
                            Typ = 12
                        Case "mpeg"
                            Type = "Video"
                            Typ = 12
                        Case "mpe"
                            Type = "Video"
                            Typ = 12
                        Case "mov"
                            Type = "Video"
                            Typ = 12
                        Case "swf"
                            Type = "Video"
                            Typ = 12
                        Case "wmv"
                            Type = "video"
                            Typ = 12
                        Case "mp1"
                            Type = "Music"
                            Typ = 7
                        Case "mp2"
                            Type = "Music"
                            Typ = 7
                        Case "mp3"
                            Type = "Music"
                            Typ = 7
                        Case "wav"
                            Type = "Music"
                            Typ = 7
                        Case "m4a"
                            Type = "Music"
                            Typ = 7
                        Case "flac"
                            Type = "Music"
                            Typ = 7
                        Case "wma"
                            Type = "Music"
                            Typ = 7
                        Case "ogg"
                            Type = "Music"
                            Typ = 7

                        Case "ttf"
                            Type = "Font File"
                            Typ = 11
                        Case "ufo"
                            Type = "Font File"
                            Typ = 11
                        Case "fnt"
                            Type = "Font File"
                            Typ = 11


                        Case Else
                            Type = "File"
                            Typ = 11
                    End Select

                    filea(i, 0) = file.FullName
                    filea(i, 1) = file.Name
                    ' Stored as text like the other columns; sortieren_file and the MB conversion
                    ' below turn it back into a number.
                    filea(i, 2) = file.Length
                    filea(i, 3) = file.LastWriteTime.ToShortDateString
                    i = i + 1

                End If

            Next
            sortieren_file()
            While l < i

                item = New ListViewItem(filea(l, 1))
                Size = filea(l, 2) / 1024 / 1024
                Size = Math.Round(Size, 2)
                ' The kind column of a file row is always the literal "File", so color_dir never
                ' colours these rows.
                subitems = New ListViewItem.ListViewSubItem() {New ListViewItem.ListViewSubItem(item, Size & " MB"), _
                                                         New ListViewItem.ListViewSubItem(item, "File"), _
                                                     New ListViewItem.ListViewSubItem(item, filea(l, 3))}
                item.SubItems.AddRange(subitems)
                ListView1.Items.Add(item)

                l = l + 1
            End While


        Catch ex As Exception
            ' Any exception ends the fill early; rows already added to the ListView stay visible.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' Runs even after an error, so folder rows added before the failure are still coloured.
        color_dir()
        lb_folder.Text = "Folder: " & Scan_Folder

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ListView1_ItemActivate(sender As Object, e As EventArgs) Handles ListView1.ItemActivate
        ' The displayed name (SubItems(0) is the item text) is joined to Scan_Folder. If that path
        ' is a folder, the view descends into it and refills. Otherwise the path is handed to
        ' Process.Start, which opens it with its associated program.
        If IO.Directory.Exists(IO.Path.Combine(Scan_Folder, ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text)) Then
            Scan_Folder = IO.Path.Combine(Scan_Folder, ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text)
            Listview_fuellen(Scan_Folder)
        Else
            Diagnostics.Process.Start(IO.Path.Combine(Scan_Folder, ListView1.Items(ListView1.FocusedItem.Index).SubItems(0).Text))
        End If
    End Sub

    Private Sub bt_dir_up_Click(sender As Object, e As EventArgs) Handles bt_dir_up.Click
        Dim Folder As String = Scan_Folder

        ' Paths of three characters or fewer, such as "C:\", are treated as a drive root and left
        ' unchanged. For example, "C:\Data" becomes "C:\" through GetParent, and pressing again
        ' keeps "C:\". Either way the list is refilled.
        If Scan_Folder.Length > 3 Then
            Dim Folder_new As String = IO.Directory.GetParent(Folder).FullName
            Scan_Folder = Folder_new

        End If
        Listview_fuellen(Scan_Folder)

    End Sub

    ''' <summary>
    ''' Marks folder rows in dark blue by testing the kind text in SubItems(2), which
    ''' Listview_fuellen sets to "Directory" only for folder rows.
    ''' </summary>
    Private Sub color_dir()

        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).SubItems(2).Text = "Directory" Then
                ListView1.Items(i).ForeColor = Color.DarkBlue
            End If
        Next


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Starts Explorer with Scan_Folder as its argument.
    ''' </summary>
    Private Sub bt_open_dir_Click(sender As Object, e As EventArgs) Handles bt_open_dir.Click
        Diagnostics.Process.Start("explorer.exe", Scan_Folder)
    End Sub

    ''' <summary>
    ''' Hands the current folder to FR_Tree2 before calling Show.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        FR_Tree2.Scan_Folder = Scan_Folder
        FR_Tree2.Show()
    End Sub
End Class
