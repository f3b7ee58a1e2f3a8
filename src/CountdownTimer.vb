''' <summary>
''' One timer of the main window: its name, its length and what is left of it, in seconds.
''' </summary>
Public Class CountdownTimer
    Public IsRunning As Boolean
    Public Description As String
    Public TimerSeconds As Integer
    Public CurrentSeconds As Integer
End Class
