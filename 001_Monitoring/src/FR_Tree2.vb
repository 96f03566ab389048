' Shows the contents of the folder held in Scan_Folder as rows of a grid: non-hidden subfolders
' first, then non-hidden files, each group ordered from largest to smallest with sizes in MB.
' Listview_fuellen does the work on every change of folder, collecting rows into the dira and
' filea arrays, bubble-sorting them by their size column and copying them into dgv_tree, after
' which DGV_markierungen colours the rows. The load handler, the parent-folder button and a
' double-click on a directory row all change or reuse Scan_Folder and then call Listview_fuellen,
' so Scan_Folder must hold a valid path before the form is shown. Double-clicking a file row
' starts it instead.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class FR_Tree2
    Inherits Form

    ''' <summary>
    ''' Folder currently listed; the load handler reads it, so it must be set before the form is
    ''' shown, and every navigation step overwrites it.
    ''' </summary>
    Public Scan_Folder As String

    ''' <summary>
    ''' Each row holds the full path, name, size in bytes as text, and last write date. The sorts
    ''' stop at the first row whose name is empty, so that empty name marks the end of the list.
    ''' </summary>
    Dim dira(10000, 3) As String
    ''' <summary>
    ''' Same four-column row layout as dira, for the files of the listed folder; here the size
    ''' column holds FileInfo.Length in bytes as text.
    ''' </summary>
    Dim filea(100000, 3) As String
#Region "Close"

    Private Sub bt_close_Click(sender As Object, e As EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

#End Region

#Region "Funktionen"
#Region "Folder Size"

    ''' <summary>
    ''' Returns the byte total reported by the Scripting runtime's Folder.Size, which covers the
    ''' files of the folder and of all its subfolders, so each call walks the whole subtree. An
    ''' empty strFolder makes the Substring call throw, and any error raised here goes to the
    ''' caller, where Listview_fuellen's Catch shows its message.
    ''' </summary>
    Public Function FolderSize(ByVal strFolder As String) As Double
        Dim fs As Scripting.FileSystemObject, f As Scripting.Folder

        fs = New Scripting.FileSystemObject

        ' Adds a trailing path separator so a bare drive such as "C:" becomes the root "C:\" rather
        ' than that drive's current directory.
        If strFolder.Substring(strFolder.Length - 1, 1) <> IO.Path.DirectorySeparatorChar Then strFolder &= IO.Path.DirectorySeparatorChar

        f = fs.GetFolder(strFolder)

        Return f.Size
    End Function

#End Region
#Region "DoubleClick"
    ''' <summary>
    ''' Builds a command line such as explorer "C:\Data\Sub" from the selected node's text and runs
    ''' it through Shell without waiting. A node whose text equals Scan_Folder opens that folder
    ''' with a trailing separator; any other text is treated as a name relative to Scan_Folder. The
    ''' sender is accessed late-bound, so it must expose SelectedNode with a Text property.
    ''' </summary>
    Private Sub TV_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim SourcePath As String
        SourcePath = "explorer "
        If sender.selectednode.text <> Scan_Folder Then
            SourcePath += """" & IO.Path.Combine(Scan_Folder, sender.selectednode.text) & """"
        Else
            SourcePath += """" & Scan_Folder & IO.Path.DirectorySeparatorChar & """"
        End If
        Shell(SourcePath, AppWinStyle.NormalFocus, False)

    End Sub

#End Region
#Region "FR_Treesize_Load"


    ''' <summary>
    ''' Fills the grid once when the form opens, using whatever Scan_Folder the caller set
    ''' beforehand.
    ''' </summary>
    Private Sub FR_Treesize_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Listview_fuellen(Scan_Folder)

    End Sub
#End Region
#Region "sortieren"

    ''' <summary>
    ''' Bubble-sorts filea into descending order of the size column, converting each size text to
    ''' Double for the comparison, and repeats passes until one makes no swap. Example: sizes 5, 20,
    ''' 10 become 20, 5, 10 and then 20, 10, 5 in the first pass; the second pass swaps nothing and
    ''' ends the loop. The cost grows with the square of the row count.
    ''' </summary>
    Private Sub sortieren_file()

        Dim temp10 As Double = 0
        Dim temp11 As Double = 0
        Dim exit1 As Boolean = True
        Dim i As Integer = 0

        Dim temp(1, 4) As String
        While exit1
            i = 0
            exit1 = False
            ' Each pass walks only up to the first row with an empty name, so the blanking done in
            ' Listview_fuellen is what bounds it.
            While filea(i, 0) <> ""
                temp10 = 0
                temp11 = 0

                ' Skips the last filled row, whose successor is the empty end marker and has no
                ' size to compare.
                If filea(i + 1, 0) <> "" Then 'Reihe <>""

                    temp10 = filea(i, 2)
                    temp11 = filea(i + 1, 2)


                    ' Strict less-than leaves equal sizes in place, so equal neighbours never set
                    ' exit1 and cannot keep the outer loop running.
                    If temp10 < temp11 Then
                        ' Only row 0 of temp is used, as scratch space holding all four columns of
                        ' row i during the swap.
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
                        exit1 = True
                    End If

                End If
                i = i + 1
            End While


        End While

    End Sub

    ''' <summary>
    ''' Same descending bubble sort as sortieren_file, applied to dira, whose size column holds the
    ''' byte totals from FolderSize as text.
    ''' </summary>
    Private Sub sortieren_directory()

        Dim temp10 As Double = 0
        Dim temp11 As Double = 0
        Dim exit1 As Boolean = True
        Dim i As Integer = 0

        Dim temp(1, 4) As String
        While exit1
            i = 0
            exit1 = False
            While dira(i, 0) <> ""
                temp10 = 0
                temp11 = 0

                If dira(i + 1, 0) <> "" Then 'Reihe <>""

                    temp10 = dira(i, 2)
                    temp11 = dira(i + 1, 2)


                    If temp10 < temp11 Then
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
                        exit1 = True
                    End If

                End If
                i = i + 1
            End While


        End While

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the grid: clears it and both arrays, gathers, sorts and adds the non-hidden
    ''' subfolders, then does the same for the non-hidden files, so directories always come before
    ''' files. An exception inside the Try, such as a folder that cannot be read, stops the listing
    ''' there, keeps the rows already added and shows the message. The label shows Scan_Folder
    ''' rather than the Folder argument, so callers pass Scan_Folder itself.
    ''' </summary>
    Private Sub Listview_fuellen(Folder As String)

        Dim thisDirectory As New DirectoryInfo(Folder)
        dgv_tree.Rows.Clear()
        Dim lvsi() As ListViewItem.ListViewSubItem
        Dim lvi As ListViewItem = Nothing


        Dim folder_size As Double = 0
        ' Blanks every row so the sorts, which stop at the first empty name, do not pick up
        ' rows left from the previously shown folder.
        For h As Integer = 0 To dira.GetUpperBound(0)
            dira(h, 0) = ""
            dira(h, 1) = ""
            dira(h, 2) = ""
            dira(h, 3) = ""
        Next
        For h As Integer = 0 To 99998
            filea(h, 0) = ""
            filea(h, 1) = ""
            filea(h, 2) = ""
            filea(h, 3) = ""
        Next

        ' i counts the rows stored in dira, and later in filea, and becomes the bound when those
        ' rows are copied to the grid.
        Dim i As Integer = 0
        Try
            Dim l As Integer

            For Each directory As DirectoryInfo In thisDirectory.GetDirectories
                ' Hidden entries are left out of the array, the grid and the row count i.
                Dim bVerborgen As Boolean = (directory.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden
                If bVerborgen = False Then
                    dira(i, 0) = directory.FullName
                    dira(i, 1) = directory.Name
                    ' The Double from FolderSize is stored as text and converted back to a number
                    ' by the sort and by the MB calculation below.
                    dira(i, 2) = FolderSize(directory.FullName)
                    dira(i, 3) = directory.LastWriteTime.ToShortDateString
                    i = i + 1
                End If
            Next

            sortieren_directory()
            For l = 0 To i - 1

                lvi = New ListViewItem(dira(l, 1))

                ' Converts bytes to megabytes rounded to two places: 1,500,000 bytes gives
                ' 1.430511... and then 1.43, shown as "1.43 MB".
                folder_size = dira(l, 2) / 1024 / 1024
                folder_size = Math.Round(folder_size, 2)

                lvsi = New ListViewItem.ListViewSubItem() _
                           {New ListViewItem.ListViewSubItem(lvi, folder_size & " MB"),
                            New ListViewItem.ListViewSubItem(lvi, "Directory"),
                            New ListViewItem.ListViewSubItem(lvi, dira(l, 3))}
                lvi.SubItems.AddRange(lvsi)
                ' The grid columns are name, size text, type and date; the type text "Directory"
                ' in column 2 is what DGV_markierungen and the cell double-click handler test.
                dgv_tree.Rows.Add(dira(l, 1), folder_size & " MB", "Directory", dira(l, 3))
            Next

            ' Resets both counters so the file pass fills filea from row 0 and copies it to the
            ' grid from row 0.
            i = 0
            l = 0
            For Each dateiname As FileInfo In thisDirectory.GetFiles
                Dim bVerborgen As Boolean = (dateiname.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden
                If bVerborgen = False Then
                    Dim folder_type As String = "File"
                    Dim Symbol_type As Integer = 3
                    ' Takes the text after the last dot anywhere in the full path, in lowercase:
                    ' "C:\Data\Photo.JPG" gives "jpg". A name without a dot yields the whole path,
                    ' or the text after a dot in a folder name, and either falls through to Case
                    ' Else.
                    Dim dateiendung As String = dateiname.FullName.Split(".").LastOrDefault().ToLower()


                    ' Maps the extension to a type label and a number. Extensions not listed reach
                    ' Case Else, which sets "File" and 11; "dat" sets only the label and keeps the
                    ' starting number 3.
                    Select Case dateiendung
                        'programm Dateien
                        Case "dll"
                            folder_type = "Dynamic Link Library"
                            Symbol_type = 10
                        Case "sys"
                            folder_type = "System File"
                            Symbol_type = 10
                        Case "exe"
                            folder_type = "Executable"
                            Symbol_type = 2
                        Case "jar"
                            folder_type = "Executable"
                            Symbol_type = 2
                        Case "dat"
                            folder_type = "Data File"


                        Case "ini"
                            folder_type = "INI File"
                            Symbol_type = 6
                        Case "bat"
                            folder_type = "Batch File"
                            Symbol_type = 13
                        Case "cmd"
                            folder_type = "Command File"
                            Symbol_type = 14

                            'dokument Dateien
                        Case "txt"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "html"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "css"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "rtf"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "text"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "log"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "yml"
                            folder_type = "Document"
                            Symbol_type = 1
                        Case "xml"
                            folder_type = "Document"
                            Symbol_type = 1

                            'komprimierte Dateien
                        Case "zip"
                            folder_type = "Compressed File"
                            Symbol_type = 0
                        Case "rar"
                            folder_type = "Compressed File"
                            Symbol_type = 15
                        Case "7z"
                            folder_type = "Compressed File"
                            Symbol_type = 0
                        Case "pak"
                            folder_type = "Compressed File"
                            Symbol_type = 0
                        Case "rpf"
                            folder_type = "Compressed File"
                            Symbol_type = 0
                        Case "bin"
                            folder_type = "System Image"
                            Symbol_type = 9

                            'Sytem Images

                        Case "iso"
                            folder_type = "System Image"
                            Symbol_type = 9
                        Case "img"
                            folder_type = "System Image"
                            Symbol_type = 9
                        Case "dmg"
                            folder_type = "System Image"
                            Symbol_type = 9

                            'grafik dateien

                        Case "bmp"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "jpg"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "png"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "gif"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "tiff"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "jpeg"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "ico"
                            folder_type = "Image"
                            Symbol_type = 8
                        Case "jfif"
                            folder_type = "Image"
                            Symbol_type = 8

                            'video dateien
                        Case "mp4"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "webm"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "3gp"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "m4v"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "flv"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "mpeg"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "mpe"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "mov"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "swf"
                            folder_type = "Video"
                            Symbol_type = 12
                        Case "wmv"
                            folder_type = "video"
                            Symbol_type = 12

                            'musik dateien
                        Case "mp1"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "mp2"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "mp3"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "wav"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "m4a"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "flac"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "wma"
                            folder_type = "Music"
                            Symbol_type = 7
                        Case "ogg"
                            folder_type = "Music"
                            Symbol_type = 7
                            'Fonts
                        Case "ttf"
                            folder_type = "Font File"
                            Symbol_type = 11
                        Case "ufo"
                            folder_type = "Font File"
                            Symbol_type = 11
                        Case "fnt"
                            folder_type = "Font File"
                            Symbol_type = 11

                        Case Else
                            folder_type = "File"
                            Symbol_type = 11
                    End Select

                    filea(i, 0) = dateiname.FullName
                    filea(i, 1) = dateiname.Name
                    ' Length is the file size in bytes, stored as text for the sort and the MB
                    ' calculation.
                    filea(i, 2) = dateiname.Length
                    filea(i, 3) = dateiname.LastWriteTime.ToShortDateString
                    i = i + 1

                End If
            Next
            sortieren_file()
            ' Copies the sorted files in order until l reaches the count i gathered above.
            While l < i
                lvi = New ListViewItem(filea(l, 1))

                folder_size = filea(l, 2) / 1024 / 1024
                folder_size = Math.Round(folder_size, 2)

                lvsi = New ListViewItem.ListViewSubItem() _
                           {New ListViewItem.ListViewSubItem(lvi, folder_size & " MB"),
                            New ListViewItem.ListViewSubItem(lvi, "File"),
                            New ListViewItem.ListViewSubItem(lvi, filea(l, 3))}
                lvi.SubItems.AddRange(lvsi)

                ' The type column is written as "File" here, which DGV_markierungen's length test
                ' sends to its black-on-light-blue branch.
                dgv_tree.Rows.Add(filea(l, 1), folder_size & " MB", "File", filea(l, 3))
                l = l + 1
            End While

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Runs after a completed Try as well as after a caught error, so whatever rows were added
        ' still get coloured.
        DGV_markierungen()

        lb_folder.Text = "Folder: " & Scan_Folder

    End Sub


#Region "dir_up"

    ''' <summary>
    ''' Moves Scan_Folder to its parent and refills the grid, e.g. "C:\Data\Logs" becomes "C:\Data".
    ''' The length guard keeps a drive root such as "C:\" (three characters) in place, and the same
    ''' folder is then simply listed again.
    ''' </summary>
    Private Sub bt_dir_up_Click(sender As Object, e As EventArgs) Handles bt_dir_up.Click

        Dim DirectoryPath As String = Scan_Folder

        If Scan_Folder.Length > 3 Then
            Dim Directory_Parent As String
            Directory_Parent = System.IO.Directory.GetParent(DirectoryPath).FullName
            Scan_Folder = Directory_Parent
        End If

        Listview_fuellen(Scan_Folder)
    End Sub

#End Region
    Private Sub color_dir()

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

#Region "Folder open"


    Private Sub bt_open_dir_Click(sender As Object, e As EventArgs) Handles bt_open_dir.Click
        ' Opens the current folder in Windows Explorer as a separate process.
        Process.Start("explorer.exe", Scan_Folder)
    End Sub

#End Region

    ''' <summary>
    ''' For a row typed "Directory", appends its name to Scan_Folder and lists that subfolder, so
    ''' double-clicks walk down the tree; for any other row the full path is passed to
    ''' Process.Start.
    ''' </summary>
    Private Sub dgv_tree_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_tree.CellDoubleClick
        ' CurrentRow is used rather than e.RowIndex, so the row acted on is the grid's current
        ' row.
        Dim selected_row As Integer = dgv_tree.CurrentRow.Index
        Dim analyse_storage As String = ""

        If dgv_tree.Item(2, selected_row).Value = "Directory" Then
            ' Path.Combine inserts a separator only when needed, so a root "C:\" plus "Data" gives
            ' "C:\Data".
            Scan_Folder = IO.Path.Combine(Scan_Folder, dgv_tree.Item(0, selected_row).Value)
            Listview_fuellen(Scan_Folder)
        Else
            Process.Start(IO.Path.Combine(Scan_Folder, dgv_tree.Item(0, selected_row).Value))
        End If

        If (analyse_storage.Contains("storage_free")) Then
            FR_Analyse_Storage_Aavilable.Storage_ID = Replace(analyse_storage, "storage_free", "")
            FR_Analyse_Storage_Aavilable.Show()
        End If

    End Sub
#End Region
#Region "Layout"


#End Region

#Region "markierungen"

    ''' <summary>
    ''' Colours each grid row by its type column: text of nine or more characters starting with
    ''' "Directory" gets dark blue on light blue, and text of eight characters or fewer, such as
    ''' "File", gets black on light blue. Longer text not starting with "Directory" keeps its style,
    ''' but Listview_fuellen writes only "Directory" and "File".
    ''' </summary>
    Public Sub DGV_markierungen()
        Dim i_row As Integer = 0
        Dim max_row As Integer = Me.dgv_tree.Rows.Count
        Dim type_file As String = ""

        If max_row > 0 Then
            While i_row < max_row

                type_file = Me.dgv_tree.Item(2, i_row).Value
                ' The length test guards Substring(0, 9), which would throw on text shorter than
                ' nine characters.
                If type_file.Length > 8 Then
                    If type_file.Substring(0, 9) = "Directory" Then
                        Me.dgv_tree.Rows.Item(i_row).Cells(0).Style.ForeColor = Color.DarkBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(0).Style.BackColor = Color.LightBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(1).Style.ForeColor = Color.DarkBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(1).Style.BackColor = Color.LightBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(2).Style.ForeColor = Color.DarkBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(2).Style.BackColor = Color.LightBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(3).Style.ForeColor = Color.DarkBlue
                        Me.dgv_tree.Rows.Item(i_row).Cells(3).Style.BackColor = Color.LightBlue
                    End If

                Else
                    Me.dgv_tree.Rows.Item(i_row).Cells(0).Style.ForeColor = Color.Black
                    Me.dgv_tree.Rows.Item(i_row).Cells(0).Style.BackColor = Color.LightBlue
                    Me.dgv_tree.Rows.Item(i_row).Cells(1).Style.ForeColor = Color.Black
                    Me.dgv_tree.Rows.Item(i_row).Cells(1).Style.BackColor = Color.LightBlue
                    Me.dgv_tree.Rows.Item(i_row).Cells(2).Style.ForeColor = Color.Black
                    Me.dgv_tree.Rows.Item(i_row).Cells(2).Style.BackColor = Color.LightBlue
                    Me.dgv_tree.Rows.Item(i_row).Cells(3).Style.ForeColor = Color.Black
                    Me.dgv_tree.Rows.Item(i_row).Cells(3).Style.BackColor = Color.LightBlue
                End If
                i_row = i_row + 1
            End While
        End If

    End Sub

#End Region

End Class
