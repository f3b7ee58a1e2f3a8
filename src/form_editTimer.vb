' An edit dialog for one entry in the main form's timer list. On load it copies the selected
' timer's index and duration from the main form into private fields and fills the description box.
' The hour, minute and second buttons change only that working copy of the seconds, which
' validateSeconds clamps and then repaints. Painting goes through an offscreen bitmap, drawing the
' main form's background image and the formatted time. Only a close with OK writes the description
' and duration back, stopping that timer and resetting it to the new duration.
Imports System
Imports System.Drawing.Text

Public Class form_editTimer
    ''' <summary>
    ''' Index into mainForm.myTimers, taken once at load; the write-back on close uses this same
    ''' index even if the main form's current timer changes meanwhile.
    ''' </summary>
    Private thisTimer As Integer
    Private thisTimerSeconds As Integer

#Region "Flicker-free drawing"
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        Return
        ' do nothing here! No base implementation!  This prevents
        ' the form erasing itself before OnPaint is called
    End Sub

    Private m_bmpOffscreen As Bitmap
    Private gxOff As Graphics
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim mainForm As Form1 = My.Forms.Form1

        ' The bitmap is made on the first paint at the client size of that moment and reused on
        ' every later paint.
        If m_bmpOffscreen Is Nothing Then
            m_bmpOffscreen = New Bitmap(ClientSize.Width, ClientSize.Height)
        End If

        gxOff = Graphics.FromImage(m_bmpOffscreen)
        gxOff.Clear(BackColor)

        ' Draw all the shapes on gx,
        ' not directly onto the canvas
        If Not mainForm.imgBackground Is Nothing Then
            ' The whole background image is stretched to fill the client rectangle, whatever its
            ' own size.
            gxOff.DrawImage(mainForm.imgBackground, Me.ClientRectangle, _
            New Rectangle(0, 0, mainForm.imgBackground.Width, mainForm.imgBackground.Height), GraphicsUnit.Pixel)
        End If

        Dim myFont As New Font("Arial", 20, FontStyle.Bold)
        Dim myFont2 As New Font("Arial", 10, FontStyle.Regular)
        Dim myBrush As New SolidBrush(Color.White)
        Dim myPen2 As New Pen(Color.Gray, 1)
        Dim myPen As New Pen(Color.Black, 1)

        ' The edited duration is drawn in white at (60, 60), formatted by the main form's helper.
        gxOff.DrawString(mainForm.Seconds2TimeString(thisTimerSeconds), myFont, myBrush, 60, 60)

        e.Graphics.DrawImage(m_bmpOffscreen, 0, 0)
        MyBase.OnPaint(e)

        ' The graphics object and the drawing tools are made anew on each paint, so free them.
        gxOff.Dispose()
        myFont.Dispose()
        myFont2.Dispose()
        myBrush.Dispose()
        myPen2.Dispose()
        myPen.Dispose()
        mainForm = Nothing

    End Sub
#End Region


    Private Sub form_editTimer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancel or any other way of closing leaves the stored timer untouched, so all edits are
        ' discarded.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim mainForm As Form1 = My.Forms.Form1
            mainForm.myTimers(thisTimer).IsRunning = False
            mainForm.myTimers(thisTimer).Description = Me.txtDescription.Text
            mainForm.myTimers(thisTimer).TimerSeconds = Me.thisTimerSeconds
            ' The current value is set to the full new duration as well, so the timer starts again
            ' from the edited time.
            mainForm.myTimers(thisTimer).CurrentSeconds = Me.thisTimerSeconds
            mainForm = Nothing
        End If
    End Sub

    Private Sub form_editTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim mainForm As Form1 = My.Forms.Form1

        thisTimer = mainForm.currentTimer
        thisTimerSeconds = mainForm.myTimers(thisTimer).TimerSeconds

        ' An empty description gets a default name built from the index, for example "Timer 3" for
        ' index 3.
        If mainForm.myTimers(thisTimer).Description = String.Empty Then
            Me.txtDescription.Text = "Timer " & thisTimer.ToString
        Else
            Me.txtDescription.Text = mainForm.myTimers(thisTimer).Description
        End If

        mainForm = Nothing

        ' With the text selected, the first keystroke replaces it.
        Me.txtDescription.SelectAll()

    End Sub

    Private Sub menuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub menuOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub butSecondsUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSecondsUp.Click
        thisTimerSeconds += 1
        validateSeconds()
        Me.Invalidate()
    End Sub

    Private Sub butSecondsDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSecondsDown.Click
        thisTimerSeconds -= 1
        validateSeconds()
    End Sub

    Private Sub butMinutesUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMinutesUp.Click
        thisTimerSeconds += 60
        validateSeconds()
    End Sub

    Private Sub butMinutesDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMinutesDown.Click
        thisTimerSeconds -= 60
        validateSeconds()
    End Sub

    Private Sub butHoursUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHoursUp.Click
        thisTimerSeconds += 3600
        validateSeconds()
    End Sub

    Private Sub butHoursDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHoursDown.Click
        thisTimerSeconds -= 3600
        validateSeconds()
    End Sub

    ''' <summary>
    ''' Clamps the working value to 0 through 359999 seconds, which is 99 hours, 59 minutes and 59
    ''' seconds. For example, from 30 seconds the hours-down button gives -3570, which becomes 0.
    ''' The repaint here is what shows each button's change.
    ''' </summary>
    Private Sub validateSeconds()
        If thisTimerSeconds < 0 Then
            thisTimerSeconds = 0
        ElseIf thisTimerSeconds > 359999 Then
            thisTimerSeconds = 359999
        End If
        Me.Invalidate()

    End Sub
End Class
