' Stand-in for Scripting.FileSystemObject (the Windows Script Runtime, a COM object that
' CreateObject reaches by its ProgId). Only what the code calls: GetDriveName and
' GetDrive(...).SerialNumber, the volume serial number of a drive. Here a drive letter names
' the file system of "/" and its serial number is that file system's real id (statvfs f_fsid).
Imports System.Runtime.InteropServices

Namespace Global.Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        ''' <summary>The drive part of a path: "c:\" gives "c:".</summary>
        Public Function GetDriveName(ByVal Path As String) As String
            Return If(Path.Length >= 2 AndAlso Path(1) = ":"c, Path.Substring(0, 2), "")
        End Function

        Public Function GetDrive(ByVal DriveSpec As String) As Drive
            Return New Drive("/")
        End Function

    End Class

    Public Class Drive

        Private ReadOnly Root As String

        Friend Sub New(ByVal Root As String)
            Me.Root = Root
        End Sub

        ''' <summary>The low 32 bits of the file system id, signed as a volume serial is.</summary>
        Public ReadOnly Property SerialNumber As Integer
            Get
                Dim Info As Mono.Unix.Native.Statvfs
                If Mono.Unix.Native.Syscall.statvfs(Root, Info) <> 0 Then Throw New System.IO.IOException("Drive not ready: " & Root)
                Return CInt(CLng(Info.f_fsid And &HFFFFFFFFUL) - If((Info.f_fsid And &H80000000UL) <> 0, &H100000000L, 0L))
            End Get
        End Property

    End Class

End Namespace
