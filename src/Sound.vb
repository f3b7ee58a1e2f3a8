' Wraps the Windows CE PlaySound export from CoreDll.dll so that a sound file path given to the
' constructor can be played later. Play hands the stored path to PlaySound, asking for it to be
' treated as a file name and played asynchronously.
Imports System.Runtime.InteropServices

Public Class Sound

    Public Declare Function WCE_PlaySound Lib "CoreDll.dll" Alias "PlaySound" ( _
        <MarshalAs(UnmanagedType.VBByRefStr)> ByRef szSound As String, ByVal hMod As IntPtr, ByVal flags As Integer) As Integer

    Private Enum Flags
        SND_SYNC = &H0
        SND_ASYNC = &H1
        SND_NODEFAULT = &H2
        SND_MEMORY = &H4
        SND_LOOP = &H8
        SND_NOSTOP = &H10
        SND_NOWAIT = &H2000
        SND_ALIAS = &H10000
        SND_ALIAS_ID = &H110000
        SND_FILENAME = &H20000
        SND_RESOURCE = &H40004
    End Enum
    Private m_fileName As String

    Public Sub New(ByVal fileName As String)
        m_fileName = fileName
    End Sub

    Public Sub Play()
        ' The combined flags come to &H20001, so the call returns without waiting for playback,
        ' and its return value is ignored.
        WCE_PlaySound(m_fileName, IntPtr.Zero, Flags.SND_ASYNC Or Flags.SND_FILENAME)
    End Sub
End Class
