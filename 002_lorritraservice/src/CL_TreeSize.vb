' Adds up the sizes of all non-directory entries beneath Scan_Folder by walking the tree with the
' native NT directory API. START_Treesize clears the shared counters nNbFiles and nTotalSize and
' stores the result of auslesen in directorysize. auslesen turns off WOW64 file-system redirection
' when a 32-bit process runs on 64-bit Windows, calls ScanDirectory, and then restores
' redirection. ScanDirectory opens one directory per call, reads its entries one at a time, adds
' file sizes to the counters and recurses into ordinary subdirectories. Scan_Folder must be set
' before START_Treesize is called.
Imports System.Runtime.InteropServices
Public Class CL_TreeSize
    ''' <summary>
    ''' Holds the total byte count of the last START_Treesize run, taken from the value auslesen
    ''' returns.
    ''' </summary>
    Public directorysize As Double

#Region "Win32 API Deklarationen, Structures und Enums"

    ''' <summary>
    ''' Explicit layout overlays the two 32-bit halves on QuadPart, so a 64-bit value in a native
    ''' record can be read as one Long; ScanDirectory reads only QuadPart of EndOfFile.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Structure LARGE_INTEGER
        <FieldOffset(0)>
        Dim LowPart As Integer
        <FieldOffset(4)>
        Dim HighPart As Integer
        <FieldOffset(0)>
        Dim QuadPart As Long
    End Structure

    Structure IO_STATUS_BLOCK
        Dim status As UInteger
        Dim information As IntPtr
    End Structure

    ''' <summary>
    ''' ObjectName must point to an unmanaged UNICODE_STRING, which InitializeObjectAttributes
    ''' allocates and fills.
    ''' </summary>
    Structure OBJECT_ATTRIBUTES
        Dim Length As UInteger
        Dim RootDirectory As IntPtr
        Dim ObjectName As IntPtr
        Dim Attributes As UInteger
        Dim SecurityDescriptor As IntPtr
        Dim SecurityQualityOfService As IntPtr
    End Structure

    ''' <summary>
    ''' Length and MaximumLength are byte counts set by RtlInitUnicodeString; Buffer is marshalled
    ''' as a pointer to a wide string, so copying this structure to unmanaged memory allocates a
    ''' separate string copy.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Structure UNICODE_STRING
        Dim Length As UInt16
        Dim MaximumLength As UInt16
        <MarshalAs(UnmanagedType.LPWStr)>
        Dim Buffer As String
    End Structure

    ''' <summary>
    ''' Mirrors one directory entry; the fixed-size name fields give it a fixed marshalled size,
    ''' which ScanDirectory uses as its query buffer size. FileNameLength counts bytes, not
    ''' characters.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Structure FILE_BOTH_DIR_INFORMATION
        Dim NextEntryOffset As UInt32
        Dim FileIndex As UInt32
        Dim CreationTime As LARGE_INTEGER
        Dim LastAccessTime As LARGE_INTEGER
        Dim LastWriteTime As LARGE_INTEGER
        Dim ChangeTime As LARGE_INTEGER
        Dim EndOfFile As LARGE_INTEGER
        Dim AllocationSize As LARGE_INTEGER
        Dim FileAttributes As UInt32
        Dim FileNameLength As UInt32
        Dim EaSize As UInt32
        Dim ShortNameLength As Char
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=12)>
        Dim ShortName As String
        <MarshalAs(UnmanagedType.ByValTStr, sizeconst:=260)>
        Dim FileName As String
    End Structure

    ''' <summary>
    ''' Members count up from 1, so FileBothDirectoryInformation, the only one passed here, has the
    ''' value 3.
    ''' </summary>
    Enum FILE_INFORMATION_CLASS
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

    <DllImport("NtDll.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function NtOpenFile(ByRef FileHandle As IntPtr, DesiredAccess As Integer, ByRef ObjectAttributes As OBJECT_ATTRIBUTES, ByRef IoStatusBlock As IO_STATUS_BLOCK, ShareAccess As UInteger, OpenOptions As UInteger) As Integer
    End Function

    ''' <summary>
    ''' With ReturnSingleEntry set, each call writes at most one entry; RestartScan set starts the
    ''' listing again from its first entry.
    ''' </summary>
    <DllImport("NtDll.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function NtQueryDirectoryFile(FileHandle As IntPtr, pEvent As IntPtr, ApcRoutine As IntPtr, ApcContext As IntPtr, ByRef IoStatusBlock As IO_STATUS_BLOCK, FileInformation As IntPtr, Length As Integer, FileInformationClass As FILE_INFORMATION_CLASS, ReturnSingleEntry As Boolean, ByRef FileName As UNICODE_STRING, RestartScan As Boolean) As Integer
    End Function

    <DllImport("NtDll.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function NtQueryInformationFile(FileHandle As IntPtr, ByRef IoStatusBlock As IO_STATUS_BLOCK, FileInformation As IntPtr, Length As Integer, FileInformationClass As FILE_INFORMATION_CLASS) As Integer
    End Function

    <DllImport("NtDll.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function NtClose(handle As IntPtr) As Integer
    End Function

    <DllImport("NtDll.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Public Shared Sub RtlInitUnicodeString(ByRef DestinationString As UNICODE_STRING, SourceString As IntPtr)
    End Sub

    <DllImport("Kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function IsWow64Process(hProcess As IntPtr, <Out()> ByRef Wow64Process As Boolean) As Boolean
    End Function

    <DllImport("Kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function Wow64DisableWow64FsRedirection(<Out()> ByRef OldValue As IntPtr) As Boolean
    End Function

    <DllImport("Kernel32.dll", SetLastError:=True, CharSet:=CharSet.Unicode)>
    Private Shared Function Wow64RevertWow64FsRedirection(OldValue As IntPtr) As Boolean
    End Function

    Public Const FILE_LIST_DIRECTORY As Integer = 1
    Public Const SYNCHRONIZE As Integer = &H100000
    Public Const FILE_SHARE_READ As Integer = 1
    Public Const FILE_SHARE_WRITE As Integer = 2
    Public Const FILE_SHARE_DELETE As Integer = 4
    Public Const FILE_ATTRIBUTE_NORMAL As Integer = 128

    Public Const FILE_ATTRIBUTE_DIRECTORY As Integer = &H10
    Public Const FILE_ATTRIBUTE_REPARSE_POINT As Integer = &H400
    Public Const FILE_DIRECTORY_FILE As Integer = 1
    Public Const FILE_SYNCHRONOUS_IO_NONALERT As Integer = &H20
    Public Const FILE_OPEN_FOR_BACKUP_INTENT As Integer = &H4000
    Public Const OBJ_CASE_INSENSITIVE As Integer = 64

#End Region

    Public Scan_Folder As String
    ''' <summary>
    ''' Ends a directory listing normally; any other non-zero status ends it as a failure.
    ''' </summary>
    Public Const STATUS_NO_MORE_FILES As Integer = &H80000006
    ''' <summary>
    ''' Accumulate across the whole recursive scan; only START_Treesize resets them, so calling
    ''' auslesen on its own adds to the previous totals.
    ''' </summary>
    Public nNbFiles As Integer = 0
    Public nTotalSize As Long = 0

    ''' <summary>
    ''' Copies objectName into newly allocated unmanaged memory and stores that pointer, so the
    ''' caller owns the block and must destroy the structure and free it after the native call.
    ''' Length is set last so it covers the complete structure.
    ''' </summary>
    Private Function InitializeObjectAttributes(objectName As UNICODE_STRING, Attributes As UInteger) As OBJECT_ATTRIBUTES
        Dim objectAttributes As New OBJECT_ATTRIBUTES
        objectAttributes.RootDirectory = IntPtr.Zero
        objectAttributes.ObjectName = Marshal.AllocHGlobal(Marshal.SizeOf(objectName))
        Marshal.StructureToPtr(objectName, objectAttributes.ObjectName, False)

        objectAttributes.SecurityDescriptor = IntPtr.Zero
        objectAttributes.SecurityQualityOfService = IntPtr.Zero

        objectAttributes.Attributes = Attributes
        objectAttributes.Length = CUInt(Marshal.SizeOf(objectAttributes))
        Return objectAttributes
    End Function

    Public Sub START_Treesize()
        nNbFiles = 0
        nTotalSize = 0
        directorysize = auslesen()
    End Sub

    Private Sub ScanDirectory(sDirectory As String)
        Dim uniStr As New UNICODE_STRING
        ' Trailing backslashes are removed so the NT path and child paths get exactly one
        ' separator: "C:\Data\" and "C:\Data" both become "C:\Data", opened as "\??\C:\Data\".
        Dim sMyDir As String = sDirectory.TrimEnd("\"c)
        ' The \??\ prefix turns a drive-letter path into the NT object-manager form that
        ' NtOpenFile expects.
        Dim pMyDir As IntPtr = Marshal.StringToHGlobalUni(String.Format("\??\{0}\", sMyDir))
        RtlInitUnicodeString(uniStr, pMyDir)
        Dim objAtt As New OBJECT_ATTRIBUTES
        objAtt = InitializeObjectAttributes(uniStr, OBJ_CASE_INSENSITIVE)
        Dim ioStatBlock As New IO_STATUS_BLOCK
        Dim dirHandle As IntPtr = IntPtr.Zero
        Dim res As Integer = 0
        ' Synchronous non-alertable I/O makes each query block until its entry is ready;
        ' FILE_DIRECTORY_FILE makes the open fail for a non-directory. On failure res is non-zero
        ' and the directory is skipped without error.
        res = NtOpenFile(dirHandle, SYNCHRONIZE Or FILE_LIST_DIRECTORY, objAtt, ioStatBlock,
                         FILE_SHARE_READ Or FILE_SHARE_WRITE,
                         FILE_SYNCHRONOUS_IO_NONALERT Or FILE_OPEN_FOR_BACKUP_INTENT Or FILE_DIRECTORY_FILE)

        ' Freed right after the open because only NtOpenFile reads the name; DestroyStructure must
        ' run before FreeHGlobal to release the string copy held inside the block.
        Marshal.DestroyStructure(objAtt.ObjectName, GetType(UNICODE_STRING))
        Marshal.FreeHGlobal(objAtt.ObjectName)
        Marshal.FreeHGlobal(pMyDir)

        If (res = 0) Then
            Dim bufSize As Integer = Marshal.SizeOf(New FILE_BOTH_DIR_INFORMATION)
            Dim pDirInfo As IntPtr = IntPtr.Zero
            'Following line allocates memory for one entry but if reparse point with long name is encountered this buffer is not enough and error occures which is caught
            'Buffer size should be enlarged to accomodate for large names (3 times cca)
            pDirInfo = Marshal.AllocHGlobal(bufSize)
            Marshal.StructureToPtr(New FILE_BOTH_DIR_INFORMATION, pDirInfo, False)
            Dim dirInfo As New FILE_BOTH_DIR_INFORMATION
            Dim fFirst As Boolean
            fFirst = True
            While (True)
                ' fFirst is True only on the first pass; later calls continue after the last entry
                ' returned. Passing Nothing as FileName applies no name filter.
                res = NtQueryDirectoryFile(dirHandle, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero, ioStatBlock, pDirInfo, bufSize, FILE_INFORMATION_CLASS.FileBothDirectoryInformation, True, Nothing, fFirst)
                ' The end-of-listing status is mapped to success; any other non-zero status leaves
                ' the loop and keeps the totals gathered so far.
                If (res = STATUS_NO_MORE_FILES) Then
                    res = 0
                    Exit While
                ElseIf (res <> 0) Then
                    Exit While
                End If
                dirInfo = CType(Marshal.PtrToStructure(pDirInfo, GetType(FILE_BOTH_DIR_INFORMATION)), FILE_BOTH_DIR_INFORMATION)
                fFirst = False
                ' Halving the byte length gives UTF-16 characters: a 14-byte name such as
                ' "abc.txt" takes the first 7 characters of the padded field.
                Dim fileName As String = dirInfo.FileName.Substring(0, CInt(dirInfo.FileNameLength / 2))

                ' EndOfFile is the logical file length, not the space allocated on disk.
                If (dirInfo.FileAttributes And FILE_ATTRIBUTE_DIRECTORY) <> FILE_ATTRIBUTE_DIRECTORY Then
                    nNbFiles += 1
                    nTotalSize += dirInfo.EndOfFile.QuadPart
                End If

                ' Recurses only into real subdirectories: "." and ".." would revisit the same or
                ' the parent directory, and reparse points such as junctions could point outside
                ' the tree or back into it. And does not short-circuit, so all four tests run.
                If (((dirInfo.FileAttributes And FILE_ATTRIBUTE_DIRECTORY) = FILE_ATTRIBUTE_DIRECTORY) And
                        String.Compare(fileName, ".") <> 0 And
                        String.Compare(fileName, "..") <> 0 And
                        ((dirInfo.FileAttributes And FILE_ATTRIBUTE_REPARSE_POINT) <> FILE_ATTRIBUTE_REPARSE_POINT)) Then
                    Dim sSubDir As String = String.Format("{0}\{1}", sMyDir, fileName)
                    ScanDirectory(sSubDir)
                End If
            End While
            ' Reached only after a successful open, whether the loop ended normally or on an
            ' error, so the buffer and handle are released in both cases.
            Marshal.FreeHGlobal(pDirInfo)
            NtClose(dirHandle)
        End If
    End Sub
    ''' <summary>
    ''' Returns nTotalSize converted to a string. Redirection is switched off for the calling thread
    ''' during the scan, so a 32-bit process sees the real system directories.
    ''' </summary>
    Public Function auslesen() As String
        Dim bRedirect As Boolean = False
        Dim oldVal As IntPtr = IntPtr.Zero
        ' bRedirect becomes True only for a 32-bit process on 64-bit Windows; otherwise
        ' redirection is left untouched.
        IsWow64Process(Process.GetCurrentProcess.Handle, bRedirect)
        If bRedirect Then Wow64DisableWow64FsRedirection(oldVal)
        ScanDirectory(Scan_Folder)
        If bRedirect Then Wow64RevertWow64FsRedirection(oldVal)
        Return nTotalSize
    End Function

End Class
