Public Class Form1
    ' settings, written by form_Options
    Public strBackground As String
    Public strWAV As String
    Public KeepAwake As Boolean
    Public NotificationAudio As Boolean
    Public NotificationVibrate As Boolean
    Public ResponseVibrate As Boolean

    Public imgBackground As Bitmap
    Public currentTimer As Integer
    Public myTimers() As CountdownTimer = {New CountdownTimer, New CountdownTimer, New CountdownTimer, New CountdownTimer}

    Private Declare Sub SystemIdleTimerReset Lib "CoreDll.dll" ()

    ''' <summary>
    ''' Gives a count of seconds as "HH:MM:SS".
    ''' </summary>
    Public Function Seconds2TimeString(ByVal seconds As Integer) As String
        Return String.Format("{0:00}:{1:00}:{2:00}", seconds \ 3600, (seconds \ 60) Mod 60, seconds Mod 60)
    End Function

#Region "Flicker-free drawing"
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        Return
        ' do nothing here! No base implementation!  This prevents
        ' the form erasing itself before OnPaint is called
    End Sub

    Private m_bmpOffscreen As Bitmap
    Private gxOff As Graphics
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        If m_bmpOffscreen Is Nothing Then
            m_bmpOffscreen = New Bitmap(ClientSize.Width, ClientSize.Height)
        End If

        gxOff = Graphics.FromImage(m_bmpOffscreen)
        gxOff.Clear(BackColor)

        If Not imgBackground Is Nothing Then
            gxOff.DrawImage(imgBackground, Me.ClientRectangle, _
            New Rectangle(0, 0, imgBackground.Width, imgBackground.Height), GraphicsUnit.Pixel)
        End If

        Dim myFont As New Font("Arial", 20, FontStyle.Bold)
        Dim myFont2 As New Font("Arial", 10, FontStyle.Regular)
        Dim myBrush As New SolidBrush(Color.White)
        Dim myPen2 As New Pen(Color.Gray, 1)
        Dim rowHeight As Integer = ClientSize.Height \ myTimers.Length

        ' one row a timer, the current one framed
        For i As Integer = 0 To myTimers.Length - 1
            Dim top As Integer = i * rowHeight
            If myTimers(i).Description = String.Empty Then
                gxOff.DrawString("Timer " & i.ToString, myFont2, myBrush, 4, top + 4)
            Else
                gxOff.DrawString(myTimers(i).Description, myFont2, myBrush, 4, top + 4)
            End If
            gxOff.DrawString(Seconds2TimeString(myTimers(i).CurrentSeconds), myFont, myBrush, 60, top + 24)
            If i = currentTimer Then
                gxOff.DrawRectangle(myPen2, 1, top + 1, ClientSize.Width - 3, rowHeight - 3)
            End If
        Next

        e.Graphics.DrawImage(m_bmpOffscreen, 0, 0)
        MyBase.OnPaint(e)

        gxOff.Dispose()
        myFont.Dispose()
        myFont2.Dispose()
        myBrush.Dispose()
        myPen2.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' A tap makes the timer under it current and starts or stops it; a finished timer starts
    ''' again from its full length.
    ''' </summary>
    Friend Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        currentTimer = e.Y * myTimers.Length \ ClientSize.Height
        With myTimers(currentTimer)
            If .IsRunning Then
                .IsRunning = False
            Else
                If .CurrentSeconds = 0 Then .CurrentSeconds = .TimerSeconds
                .IsRunning = True
            End If
        End With
        If ResponseVibrate Then
            Dim vib As New Vibrate(100)
            vib.Play()
        End If
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Once a second: keeps the device awake if asked, counts down every running timer, and
    ''' stops it at 0 with a sound and a vibrate as the options say.
    ''' </summary>
    Friend Sub timerTick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerTick.Tick
        If KeepAwake Then SystemIdleTimerReset()
        For Each t As CountdownTimer In myTimers
            If t.IsRunning Then
                If t.CurrentSeconds > 0 Then t.CurrentSeconds -= 1
                If t.CurrentSeconds = 0 Then
                    t.IsRunning = False
                    If NotificationAudio Then
                        Dim snd As New Sound(strWAV)
                        snd.Play()
                    End If
                    If NotificationVibrate Then
                        Dim vib As New Vibrate(1000)
                        vib.Play()
                    End If
                End If
            End If
        Next
        Me.Invalidate()
    End Sub

    Private Sub menuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEdit.Click
        Dim frm As New form_editTimer
        frm.ShowDialog()
        frm.Dispose()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' After OK the background is loaded again from strBackground; no file gives no background.
    ''' </summary>
    Private Sub menuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOptions.Click
        Dim frm As New form_Options
        If frm.ShowDialog() = DialogResult.OK Then
            imgBackground = Nothing
            If System.IO.File.Exists(strBackground) Then imgBackground = New Bitmap(strBackground)
            Me.Invalidate()
        End If
        frm.Dispose()
    End Sub
End Class
