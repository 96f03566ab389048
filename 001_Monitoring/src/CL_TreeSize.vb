' Computes the total byte size and file count of a folder tree by walking it with native NT
' directory calls. A caller sets Scan_Folder and then calls START_Treesize. START_Treesize resets
' the shared counters nNbFiles and nTotalSize and then calls auslesen. auslesen disables WOW64
' file-system redirection when the process runs under WOW64, runs the recursive ScanDirectory,
' restores redirection and returns the accumulated size. ScanDirectory opens each folder with
' NtOpenFile using an NT path, reads one entry per NtQueryDirectoryFile call, adds file sizes to
' the counters and recurses into real subfolders.
Imports System.Runtime.InteropServices
Imports System.Management.Automation.Runspaces
Public Class CL_TreeSize
    ''' <summary>
    ''' Access, share and open-option flags are passed to NtOpenFile, while the FILE_ATTRIBUTE_*
    ''' values are tested against the FileAttributes of each directory entry.
    ''' </summary>
    Public Const FILE_LIST_DIRECTORY = &H1
    Public Const SYNCHRONIZE = &H100000
    Public Const FILE_SHARE_READ = &H1
    Public Const FILE_SHARE_WRITE = &H2
    Public Const FILE_SHARE_DELETE = &H4
    Public Const FILE_ATTRIBUTE_NORMAL = &H80
    Public Const FILE_ATTRIBUTE_DIRECTORY = &H10
    Public Const FILE_ATTRIBUTE_REPARSE_POINT = &H400
    Public Const FILE_DIRECTORY_FILE = &H1
    Public Const FILE_SYNCHRONOUS_IO_NONALERT = &H20
    Public Const FILE_OPEN_FOR_BACKUP_INTENT = &H4000
    Public Const OBJ_CASE_INSENSITIVE = &H40
    Public Scan_Folder As String
    ''' <summary>
    ''' As an Integer, this hex literal is negative, so it compares equal to the Int32 status that
    ''' NtQueryDirectoryFile returns at the end of the listing.
    ''' </summary>
    Public Const STATUS_NO_MORE_FILES As Integer = &H80000006

    ''' <summary>
    ''' Members start at 1 and take implicit values in order, so reordering or inserting members
    ''' would shift the numbers the native call receives. FileBothDirectoryInformation equals 3.
    ''' </summary>
    Public Enum FILE_INFORMATION_CLASS
        FileDirectoryInformation = 1
        FileFullDirectoryInformation
        FileBothDirectoryInformation
        FileBasicInformation
        FileStandardInformation
        FileInternalInformation
        FileEaInformation
        FileAccessInformation
        FileNameInformation
        FileRenameInformation
        FileLinkInformation
        FileNamesInformation
        FileDispositionInformation
        FilePositionInformation
        FileFullEaInformation
        FileModeInformation
        FileAlignmentInformation
        FileAllInformation
        FileAllocationInformation
        FileEndOfFileInformation
        FileAlternateNameInformation
        FileStreamInformation
        FilePipeInformation
        FilePipeLocalInformation
        FilePipeRemoteInformation
        FileMailslotQueryInformation
        FileMailslotSetInformation
        FileCompressionInformation
        FileObjectIdInformation
        FileCompletionInformation
        FileMoveClusterInformation
        FileQuotaInformation
        FileReparsePointInformation
        FileNetworkOpenInformation
        FileAttributeTagInformation
        FileTrackingInformation
        FileIdBothDirectoryInformation
        FileIdFullDirectoryInformation
        FileValidDataLengthInformation
        FileShortNameInformation
        FileMaximumInformation
    End Enum
    Public Structure IO_STATUS_BLOCK
        Public status As UInt32
        Public information As IntPtr
    End Structure

    ''' <summary>
    ''' The 64-bit QuadPart overlaps LowPart and HighPart, so the same 8 bytes can be read whole or
    ''' in halves. ScanDirectory reads QuadPart of EndOfFile.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure LARGE_INTEGER
        <FieldOffset(0)> Public LowPart As Integer
        <FieldOffset(4)> Public HighPart As Integer
        <FieldOffset(0)> Public QuadPart As Long
    End Structure
    ''' <summary>
    ''' The native call expects Length to hold this structure's own marshalled size, which
    ''' InitializeObjectAttributes fills in last.
    ''' </summary>
    Public Structure OBJECT_ATTRIBUTES
        Public Length As UInteger
        Public RootDirectory As IntPtr
        Public ObjectName As IntPtr
        Public Attributes As UInteger
        Public SecurityDescriptor As IntPtr
        Public SecurityQualityOfService As IntPtr
    End Structure

    ''' <summary>
    ''' Length and MaximumLength are byte counts, and Buffer is marshalled as a pointer to a wide
    ''' string. RtlInitUnicodeString fills all three from a string pointer.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Public Structure UNICODE_STRING

        Public Length As UInt16
        Public MaximumLength As UInt16

        <MarshalAs(UnmanagedType.LPWStr)>
        Public Buffer As String
    End Structure

    ''' <summary>
    ''' The UNICODE_STRING is copied into unmanaged memory that this function does not free. The
    ''' caller must release attrib.ObjectName with DestroyStructure and FreeHGlobal once the native
    ''' call has used it.
    ''' </summary>
    Private Function InitializeObjectAttributes(ByVal objectName As UNICODE_STRING, ByVal Attributes As UInt32) As OBJECT_ATTRIBUTES
        Dim attrib As New OBJECT_ATTRIBUTES()
        attrib.RootDirectory = IntPtr.Zero
        ' ObjectName must be a pointer, so the UNICODE_STRING is copied into a freshly allocated
        ' unmanaged block of its own marshalled size.
        attrib.ObjectName = Marshal.AllocHGlobal(Marshal.SizeOf(objectName))
        Marshal.StructureToPtr(objectName, attrib.ObjectName, False)
        attrib.SecurityDescriptor = IntPtr.Zero
        attrib.SecurityQualityOfService = IntPtr.Zero
        attrib.Attributes = Attributes
        ' Length is set after the other fields from the marshalled size of the whole struct, for
        ' example 48 bytes in a 64-bit process (with padding after the UInteger fields) and 24 in
        ' a 32-bit one.
        attrib.Length = CUInt(Marshal.SizeOf(attrib))
        Return attrib
    End Function

    ''' <summary>
    ''' Returns an NTSTATUS, where 0 means success. ScanDirectory only reads the folder on 0.
    ''' </summary>
    <DllImport("NtDll.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function NtOpenFile(ByRef FileHandle As IntPtr,
                                      ByVal DesiredAccess As Int32,
                                      ByRef ObjectAttributes As OBJECT_ATTRIBUTES,
                                      ByRef IoStatusBlock As IO_STATUS_BLOCK,
                                      ByVal ShareAccess As UInt32,
                                      ByVal OpenOptions As UInt32) As Int32
    End Function

    ''' <summary>
    ''' With ReturnSingleEntry True, each call places one entry in the buffer. RestartScan True
    ''' starts again at the first entry of the directory.
    ''' </summary>
    <DllImport("NtDll.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function NtQueryDirectoryFile(ByVal FileHandle As IntPtr,
                                          ByVal pEvent As IntPtr,
                                          ByVal ApcRoutine As IntPtr,
                                          ByVal ApcContext As IntPtr,
                                          ByRef IoStatusBlock As IO_STATUS_BLOCK,
                                          ByVal FileInformation As IntPtr,
                                          ByVal Length As Int32,
                                          ByVal FileInformationClass As FILE_INFORMATION_CLASS,
                                          ByVal ReturnSingleEntry As Boolean,
                                          ByRef FileName As UNICODE_STRING,
                                          ByVal RestartScan As Boolean) As Integer
    End Function

    <DllImport("NtDll.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Function NtQueryInformationFile(ByVal FileHandle As IntPtr,
                                      ByRef IoStatusBlock As IO_STATUS_BLOCK,
                                      ByVal FileInformation As IntPtr,
                                      ByVal Length As Int32,
                                      ByVal FileInformationClass As FILE_INFORMATION_CLASS) As Int32
    End Function

    ''' <summary>
    ''' Releases the handle that NtOpenFile returned in ScanDirectory.
    ''' </summary>
    <DllImport("NtDll.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function NtClose(ByVal handle As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Only points DestinationString at the existing null-terminated text and sets its lengths. The
    ''' text memory stays with the caller, so it must outlive the NtOpenFile call.
    ''' </summary>
    <DllImport("NtDll.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Public Shared Sub RtlInitUnicodeString(ByRef DestinationString As UNICODE_STRING,
                                     ByVal SourceString As IntPtr)
    End Sub

    ''' <summary>
    ''' A fixed-size managed mirror of one native entry with inline name buffers. FileName can hold
    ''' up to 260 characters, and FileNameLength gives the bytes actually used.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Public Structure FILE_BOTH_DIR_INFORMATION
        Public NextEntryOffset As UInteger
        Public FileIndex As UInteger
        Public CreationTime As LARGE_INTEGER
        Public LastAccessTime As LARGE_INTEGER
        Public LastWriteTime As LARGE_INTEGER
        Public ChangeTime As LARGE_INTEGER
        Public EndOfFile As LARGE_INTEGER
        Public AllocationSize As LARGE_INTEGER
        Public FileAttributes As UInteger
        Public FileNameLength As UInteger
        Public EaSize As UInteger
        Public ShortNameLength As Char
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=12)>
        Public ShortName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public FileName As String
    End Structure

    ''' <summary>
    ''' The counters accumulate across every recursive ScanDirectory call and are reset only by
    ''' START_Treesize.
    ''' </summary>
    Public nNbFiles As Integer = 0
    Public nTotalSize As Long = 0
    Public directorysize As Double

    ''' <summary>
    ''' Scan_Folder must be set before this runs. auslesen returns the byte total as a String, which
    ''' is then converted into directorysize.
    ''' </summary>
    Public Sub START_Treesize()
        nNbFiles = 0
        nTotalSize = 0
        directorysize = auslesen()

    End Sub
    Private Sub ScanDirectory(ByVal sDirectory As String)
        Dim ntpath As UNICODE_STRING = Nothing
        ' Trimming the trailing backslash makes "C:\Data\" and "C:\Data" both become
        ' "\??\C:\Data\", and keeps child paths built below from getting a doubled separator.
        Dim SysDrivePath As String = sDirectory.TrimEnd("\"c)
        ' The \??\ prefix turns the drive path into an NT object path that NtOpenFile accepts.
        Dim path As String = String.Format("\??\{0}\", SysDrivePath)
        Dim pPath As IntPtr
        pPath = Marshal.StringToHGlobalUni(path)
        RtlInitUnicodeString(ntpath, pPath)
        Dim attr As New OBJECT_ATTRIBUTES
        attr = InitializeObjectAttributes(ntpath, OBJ_CASE_INSENSITIVE)
        Dim iosb As IO_STATUS_BLOCK
        Dim hfile As IntPtr = IntPtr.Zero
        Dim ret As Int32
        ' Synchronous non-alertable I/O makes each directory query complete before it returns.
        ' Backup intent is requested along with list access.
        ret = NtOpenFile(hfile, SYNCHRONIZE Or FILE_LIST_DIRECTORY, attr, iosb,
                            FILE_SHARE_READ Or FILE_SHARE_WRITE,
                            FILE_DIRECTORY_FILE Or FILE_SYNCHRONOUS_IO_NONALERT Or FILE_OPEN_FOR_BACKUP_INTENT)
        ' The ObjectName copy and the path string can only be freed after NtOpenFile, because the
        ' native call reads both of them.
        Marshal.DestroyStructure(attr.ObjectName, GetType(UNICODE_STRING))
        Marshal.FreeHGlobal(attr.ObjectName)
        Marshal.FreeHGlobal(pPath)
        ' A folder that cannot be opened is skipped and adds nothing to the counters.
        If ret = 0 Then
            Dim dirinfo As New FILE_BOTH_DIR_INFORMATION
            Dim dirinfoSize As Integer = System.Runtime.InteropServices.Marshal.SizeOf(dirinfo)
            Dim ptrToDirInfo As IntPtr = IntPtr.Zero
            ' The buffer holds exactly one entry, and a zeroed structure is copied in first.
            ptrToDirInfo = Marshal.AllocHGlobal(dirinfoSize)
            Marshal.StructureToPtr(dirinfo, ptrToDirInfo, False)
            Dim szStruct As Integer = Marshal.SizeOf(dirinfo)
            Dim dirInf As New FILE_BOTH_DIR_INFORMATION
            ' Only the first query restarts the scan. After the first entry is read, the flag is
            ' cleared so later calls continue where the last one stopped.
            Dim bRestartScan As Boolean = True
            Do
                ret = NtQueryDirectoryFile(hfile,
                                           IntPtr.Zero,
                                           IntPtr.Zero,
                                           IntPtr.Zero,
                                           iosb,
                                           ptrToDirInfo,
                                           dirinfoSize,
                                           FILE_INFORMATION_CLASS.FileBothDirectoryInformation,
                                           True,
                                           Nothing,
                                           bRestartScan)
                ' End-of-list leaves the loop normally. Any other non-zero status also ends this
                ' folder's listing, but what was already counted is kept.
                If ret = STATUS_NO_MORE_FILES Then
                    ret = 0
                    Exit Do
                ElseIf ret <> 0 Then
                    Exit Do
                End If
                dirInf = DirectCast(Marshal.PtrToStructure(ptrToDirInfo, GetType(FILE_BOTH_DIR_INFORMATION)), FILE_BOTH_DIR_INFORMATION)
                bRestartScan = False
                ' FileNameLength is in bytes and the names are two-byte characters. For example,
                ' "data.txt" reports 16 bytes, which gives Substring(0, 8).
                Dim fname As String = dirInf.FileName.Substring(0, CInt(dirInf.FileNameLength / 2))
                ' Every non-directory entry counts as one file, and its size is taken from
                ' EndOfFile, the logical length, not AllocationSize.
                If (dirInf.FileAttributes And FILE_ATTRIBUTE_DIRECTORY) <> FILE_ATTRIBUTE_DIRECTORY Then
                    nNbFiles += 1
                    nTotalSize += dirInf.EndOfFile.QuadPart
                Else
                End If
                ' Recursion happens only for directories that are not "." or ".." and are not
                ' reparse points, so junctions and linked folders are not followed and cannot
                ' cause loops or double counting.
                If (dirInf.FileAttributes And FILE_ATTRIBUTE_DIRECTORY) = FILE_ATTRIBUTE_DIRECTORY And String.Compare(fname, ".") <> 0 And String.Compare(fname, "..") <> 0 And (dirInf.FileAttributes And FILE_ATTRIBUTE_REPARSE_POINT) <> FILE_ATTRIBUTE_REPARSE_POINT Then
                    Dim sSubDir As String = String.Format("{0}\{1}", SysDrivePath, fname)
                    ScanDirectory(sSubDir)
                End If
            Loop
            ' Each recursion level owns its own buffer and handle and releases both only after its
            ' subfolders are done, so the number of open handles matches the current depth.
            Marshal.FreeHGlobal(ptrToDirInfo)
            NtClose(hfile)
        End If
    End Sub
    Public Function auslesen() As String
        Dim Is64BitOperatingSystem As Boolean = False
        Dim OldValue As IntPtr = IntPtr.Zero
        ' The flag becomes True only when this process runs under WOW64, meaning a 32-bit process
        ' on 64-bit Windows. For a 64-bit process it stays False and redirection is left alone.
        IsWow64Process(Process.GetCurrentProcess().Handle, Is64BitOperatingSystem)
        If Is64BitOperatingSystem Then
            ' Turning off redirection makes system-folder paths reach the real 64-bit directories.
            ' OldValue keeps the state that the revert call needs.
            Dim res As Boolean = Wow64DisableWow64FsRedirection(OldValue)
        End If
        ScanDirectory(Scan_Folder)
        If Is64BitOperatingSystem Then
            Wow64RevertWow64FsRedirection(OldValue)
        End If
        ' nTotalSize, a Long, is converted to this function's String return type.
        auslesen = nTotalSize

    End Function
    <DllImport("Kernel32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function IsWow64Process(ByVal hProcess As IntPtr, <Out()> ByRef Wow64Process As Boolean) As Boolean
    End Function

    <DllImport("Kernel32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function Wow64DisableWow64FsRedirection(<Out()> ByRef OldValue As IntPtr) As Boolean
    End Function

    <DllImport("Kernel32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function Wow64RevertWow64FsRedirection(ByVal OldValue As IntPtr) As Boolean
    End Function
End Class
