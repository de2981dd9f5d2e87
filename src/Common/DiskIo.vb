Option Strict Off
Option Explicit On
Imports System.IO

Namespace Common
''' <summary>
''' Raw sector access to the volume behind a drive, with managed System.IO so that it runs on
''' Windows and under Mono. Open, lock, read, write, unlock and close return 0 on success and
''' their own nonzero code on failure, which GetParameter and SetParameter hand on.
''' </summary>
Module DiskIo

    Private Const SectorSize As Integer = 512
    ' The read sequence of ParamAcc touches sectors 0 to 2.
    Private Const LockLength As Integer = 3 * SectorSize

    Private Const ErrOpen As Integer = -1
    Private Const ErrLock As Integer = -2
    Private Const ErrRead As Integer = -3
    Private Const ErrWrite As Integer = -4
    Private Const ErrUnlock As Integer = -5
    Private Const ErrClose As Integer = -6
    ' btnFmt_Click reports this code as no device.
    Public Const ErrNoDevice As Integer = -12

    Private Volume As FileStream

    <Runtime.InteropServices.DllImport("shell32.dll")>
    Private Function SHFormatDrive(ByVal hWnd As IntPtr, ByVal Drive As Integer, ByVal FmtID As Integer, ByVal Options As Integer) As Integer
    End Function

    ''' <summary>
    ''' The names of the removable drives. Mono reports no drive as removable, so the drives
    ''' mounted under /media/, where removable media are mounted, count as removable too.
    ''' </summary>
    Public Function MakeDiskList() As ArrayList
        Dim list As New ArrayList
        For Each d As DriveInfo In DriveInfo.GetDrives()
            If d.DriveType = DriveType.Removable OrElse d.Name.StartsWith("/media/") Then
                list.Add(d.Name)
            End If
        Next
        MakeDiskList = list
    End Function

    ''' <summary>
    ''' Opens the raw volume behind Drive for reading and writing: "E:\" opens "\\.\E:", and any
    ''' other name (a device file, or an image of one) is opened as it is.
    ''' </summary>
    Public Function DiskOpen(ByVal Drive As String) As Integer
        Dim path As String = Drive
        If Drive Like "[A-Za-z]:\" Then path = "\\.\" & Drive.Substring(0, 2)
        Try
            Volume = New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite)
        Catch
            Volume = Nothing
            Return ErrOpen
        End Try
        Return 0
    End Function

    Public Function DiskClose() As Integer
        If Volume Is Nothing Then Return 0
        Try
            Volume.Close()
        Catch
            Return ErrClose
        Finally
            Volume = Nothing
        End Try
        Return 0
    End Function

    Public Function VolumeLock() As Integer
        Try
            Volume.Lock(0, LockLength)
        Catch
            Return ErrLock
        End Try
        Return 0
    End Function

    Public Function VolumeUnlock() As Integer
        Try
            Volume.Unlock(0, LockLength)
        Catch
            Return ErrUnlock
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Reads Size bytes at byte Sector × 512 into Buffer(0 … Size-1); a short read fails.
    ''' </summary>
    Public Function DiskRead(ByVal Sector As Integer, ByVal Buffer() As Byte, ByVal Size As Integer) As Integer
        Dim done As Integer = 0
        Dim n As Integer
        Try
            Volume.Seek(CLng(Sector) * SectorSize, SeekOrigin.Begin)
            Do While done < Size
                n = Volume.Read(Buffer, done, Size - done)
                If n = 0 Then Return ErrRead
                done += n
            Loop
        Catch
            Return ErrRead
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Writes Buffer(0 … Size-1) at byte Sector × 512; the data reach the volume before it returns.
    ''' </summary>
    Public Function DiskWrite(ByVal Sector As Integer, ByVal Buffer() As Byte, ByVal Size As Integer) As Integer
        Try
            Volume.Seek(CLng(Sector) * SectorSize, SeekOrigin.Begin)
            Volume.Write(Buffer, 0, Size)
            Volume.Flush(True)
        Catch
            Return ErrWrite
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' -12 when Drive is not a drive that MakeDiskList finds; otherwise the system's format of
    ''' the drive, owned by the window hWnd: on Windows the shell's format dialog and its result.
    ''' Elsewhere there is no such dialog, and the result is the shell's error code, -1.
    ''' </summary>
    Public Function DiskFormat(ByVal hWnd As IntPtr, ByVal Drive As String) As Integer
        If Drive = "" OrElse Not MakeDiskList().Contains(Drive) Then Return ErrNoDevice
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return -1
        ' Drive 0 is A:, &HFFFF asks for the default format, and 0 sets no options.
        Return SHFormatDrive(hWnd, Asc(UCase(Drive)) - Asc("A"), &HFFFF, 0)
    End Function

End Module
End Namespace
