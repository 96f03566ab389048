' Reports size and free space of fixed drives through DriveInfo, either as a table from
' local_Volumes_auslesen or per drive through available_space and space, with helpers dividing
' byte counts by powers of 1024.
Imports System.IO

Public Class Sensor_HDD

    ''' <summary>
    ''' One row per ready fixed drive holds the name, label, total bytes and free bytes as text; the
    ''' fifth column is not written here, and rows past Volumes_Count keep values from earlier
    ''' calls.
    ''' </summary>
    Public Volumes(100, 4) As String
    Public Volumes_Count As Integer

    Sub local_Volumes_auslesen()
        Volumes_Count = 0

        For Each DRIVE As DriveInfo In DriveInfo.GetDrives
            If DRIVE.DriveType = DriveType.Fixed Then
                If DRIVE.IsReady Then
                    Volumes(Volumes_Count, 0) = DRIVE.Name
                    Volumes(Volumes_Count, 1) = DRIVE.VolumeLabel
                    Volumes(Volumes_Count, 2) = DRIVE.TotalSize
                    Volumes(Volumes_Count, 3) = DRIVE.AvailableFreeSpace
                    Volumes_Count = Volumes_Count + 1
                End If
            End If
        Next

    End Sub


    Function available_space(Laufwerksbuchstaben As String) As Double
        Dim space As Double = 0

        For Each DRIVE As DriveInfo In DriveInfo.GetDrives
            If DRIVE.DriveType = DriveType.Fixed Then
                ' The drive name must match exactly, including the trailing backslash: "C:\"
                ' matches, "C:" does not. With no match the function returns 0.
                If DRIVE.Name = Laufwerksbuchstaben Then
                    space = DRIVE.AvailableFreeSpace
                End If
            End If
        Next

        Return space

    End Function

    Function space(Laufwerksbuchstaben As String) As Double
        Dim total As Double = 0

        For Each DRIVE As DriveInfo In DriveInfo.GetDrives
            If DRIVE.DriveType = DriveType.Fixed Then
                If DRIVE.Name = Laufwerksbuchstaben Then
                    total = DRIVE.TotalSize
                End If
            End If
        Next

        Return total

    End Function

    Function convert_in_KB(value As Double)
        Return value / 1024
    End Function

    Function convert_in_MB(value As Double)
        Return value / 1024 / 1024
    End Function

    ''' <summary>
    ''' For example, 536870912000 bytes gives 500.
    ''' </summary>
    Function convert_in_GB(value As Double)
        Return value / 1024 / 1024 / 1024
    End Function

    Function convert_in_TB(value As Double)
        Return value / 1024 / 1024 / 1024 / 1024
    End Function

End Class
