''' <summary>
''' Drives the device vibrator through CoreDll's NLedSetDevice. The constructor fixes a duration,
''' and Play switches the vibrator on, blocks for that many milliseconds, then sends the same
''' settings record with OffOnBlink cleared to switch it off.
''' </summary>
Public Class Vibrate

    Public Declare Function NLedSetDevice Lib "CoreDll.dll" ( _
        ByVal nDeviceId As Integer, ByRef info As NLED_SETTINGS_INFO) As Boolean

    Public Structure NLED_SETTINGS_INFO
        Public LedNum As Integer
        Public OffOnBlink As Integer
        Public TotalCycleTime As Integer
        Public OnTime As Integer
        Public OffTime As Integer
        Public MetaCycleOn As Integer
        Public MetaCycleOff As Integer
    End Structure

    Private Const NLED_SETTINGS_INFO_ID As Integer = 2
    ' the vibrator is LED 1 on these devices
    Private Const VIBRATOR_LED As Integer = 1
    Private m_milliseconds As Integer

    Public Sub New(ByVal milliseconds As Integer)
        m_milliseconds = milliseconds
    End Sub

    ''' <summary>
    ''' Switches the vibrator on, waits m_milliseconds and switches it off again.
    ''' </summary>
    Public Sub Play()
        Dim info As New NLED_SETTINGS_INFO
        info.LedNum = VIBRATOR_LED
        info.OffOnBlink = 1
        NLedSetDevice(NLED_SETTINGS_INFO_ID, info)
        ' Play returns only after this wait, so the tick handler stays inside Play for a full 1000
        ' ms when a timer finishes.
        System.Threading.Thread.Sleep(m_milliseconds)
        info.OffOnBlink = 0
        NLedSetDevice(NLED_SETTINGS_INFO_ID, info)
    End Sub
End Class
