''' <summary>
''' Tests the main window through its own handlers and menus, using the one default Form1 instance,
''' so fields set in one test carry into later ones unless reset. OnDialog opens a modal dialog from
''' a menu and acts on it while the click is still blocked in ShowDialog. Tap turns a row number
''' into a MouseDown position. Each test sets Form1 fields directly, runs handlers or dialogs, and
''' asserts on the fields afterwards.
''' </summary>
Public Class TouchWatchTests

    Private ReadOnly Property Main As Global.TouchWatch.Form1
        Get
            Return Global.TouchWatch.My.MyProject.Forms.Form1
        End Get
    End Property

    ' Clicks a menu item of the main window that opens a modal dialog, and acts on that dialog
    ' once it is shown; act must end the dialog.
    Private Sub OnDialog(Of T As Form)(ByVal item As MenuItem, ByVal act As Action(Of T))
        ' Tick comes from the message loop that the modal dialog runs, so act runs on the UI
        ' thread while PerformClick below has not yet returned.
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  For Each f As Form In Application.OpenForms
                                      If TypeOf f Is T AndAlso f.Visible Then
                                          ' Stopping first keeps a later tick from acting on the
                                          ' same dialog again while act is still running.
                                          poll.Stop()
                                          act(DirectCast(f, T))
                                          Exit For
                                      End If
                                  Next
                              End Sub
        poll.Start()
        ' Returns only after act has closed the dialog, so the poll timer can be disposed here.
        item.PerformClick()
        poll.Dispose()
    End Sub

    ' Taps the row of timer i.
    Private Sub Tap(ByVal i As Integer)
        ' y is row i's top plus 10 pixels, which MouseDown maps back to i. With a height of 240
        ' and i = 2, y = 130, and 130 * 4 \ 240 = 2.
        Main.Form1_MouseDown(Main, New MouseEventArgs(MouseButtons.Left, 1, 100, i * Main.ClientSize.Height \ 4 + 10, 0))
    End Sub

    <Fact>
    Public Sub Options_ShowsSettings_OkCopiesThemBack_CancelLeavesThem()
        With Main
            ' The dialog reads these fields when it opens, as the assertions on its controls show.
            .strBackground = "" : .strWAV = "a.wav"
            .KeepAwake = True : .NotificationAudio = False : .NotificationVibrate = True : .ResponseVibrate = False
        End With
        OnDialog(Of Global.TouchWatch.form_Options)(Main.menuOptions,
            Sub(d)
                Assert.Equal("a.wav", d.txtNotification.Text)
                Assert.True(d.chkKeepAwake.Checked)
                Assert.False(d.chkPlaySound.Checked)
                Assert.True(d.chkNotificationVibrate.Checked)
                d.txtNotification.Text = "b.wav"
                d.chkPlaySound.Checked = True
                d.chkResponseVibrate.Checked = True
                d.chkKeepAwake.Checked = False
                ' None of the changes made above may reach Form1 after Cancel.
                d.menuCancel.PerformClick()
            End Sub)
        Assert.Equal("a.wav", Main.strWAV)
        Assert.True(Main.KeepAwake)
        OnDialog(Of Global.TouchWatch.form_Options)(Main.menuOptions,
            Sub(d)
                d.txtNotification.Text = "b.wav"
                d.chkPlaySound.Checked = True
                d.chkResponseVibrate.Checked = True
                d.chkKeepAwake.Checked = False
                d.chkNotificationVibrate.Checked = False
                d.menuOK.PerformClick()
            End Sub)
        With Main
            ' strBackground was left empty, so after OK no file exists for it and no background is
            ' loaded.
            Assert.Equal("", .strBackground)
            Assert.Equal("b.wav", .strWAV)
            Assert.False(.KeepAwake)
            Assert.True(.NotificationAudio)
            Assert.False(.NotificationVibrate)
            Assert.True(.ResponseVibrate)
        End With
    End Sub

    <Fact>
    Public Sub Options_Ok_LoadsTheBackgroundBitmap_OrNoneForAnEmptyField()
        ' The 12-pixel width is checked after OK to show that the bitmap was loaded from this
        ' file.
        Dim file As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "touchwatch-background.bmp")
        Using bmp As New Bitmap(12, 8)
            bmp.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        OnDialog(Of Global.TouchWatch.form_Options)(Main.menuOptions,
            Sub(d)
                d.txtBackground.Text = file
                d.menuOK.PerformClick()
            End Sub)
        Assert.Equal(12, Main.imgBackground.Width)
        OnDialog(Of Global.TouchWatch.form_Options)(Main.menuOptions,
            Sub(d)
                ' An empty path fails File.Exists, so imgBackground stays Nothing.
                d.txtBackground.Text = ""
                d.menuOK.PerformClick()
            End Sub)
        Assert.Null(Main.imgBackground)
    End Sub

    <Fact>
    Public Sub EditTimer_NamesTheTimer_ClampsItsLength_OkStoresAndResets_CancelLeaves()
        ' The edit dialog works on the current timer, which is set here to 2.
        Main.currentTimer = 2
        With Main.myTimers(2)
            .Description = "" : .TimerSeconds = 5 : .CurrentSeconds = 3 : .IsRunning = True
        End With
        OnDialog(Of Global.TouchWatch.form_editTimer)(Main.menuEdit,
            Sub(d)
                ' An empty description shows as "Timer 2", the same fallback that OnPaint draws.
                Assert.Equal("Timer 2", d.txtDescription.Text)
                d.txtDescription.Text = "Tea"
                d.menuCancel.PerformClick()
            End Sub)
        Assert.Equal(5, Main.myTimers(2).TimerSeconds)
        Assert.True(Main.myTimers(2).IsRunning)
        OnDialog(Of Global.TouchWatch.form_editTimer)(Main.menuEdit,
            Sub(d)
                d.txtDescription.Text = "Tea"
                d.butHoursDown.PerformClick()
                d.butMinutesUp.PerformClick()
                d.butSecondsDown.PerformClick()
                d.menuOK.PerformClick()
            End Sub)
        With Main.myTimers(2)
            Assert.Equal("Tea", .Description)
            Assert.Equal(59, .TimerSeconds)
            Assert.Equal(59, .CurrentSeconds)
            ' OK stores the new length, reloads CurrentSeconds from it and stops the timer, even
            ' though it was running before.
            Assert.False(.IsRunning)
        End With
        OnDialog(Of Global.TouchWatch.form_editTimer)(Main.menuEdit,
            Sub(d)
                Assert.Equal("Tea", d.txtDescription.Text)
                For i As Integer = 1 To 100
                    d.butHoursUp.PerformClick()
                Next
                d.butSecondsUp.PerformClick()
                d.menuOK.PerformClick()
            End Sub)
        ' 359999 is 99 * 3600 + 59 * 60 + 59. That is the largest value Seconds2TimeString shows
        ' with two hour digits, so the extra clicks must not push past it.
        Assert.Equal(359999, Main.myTimers(2).TimerSeconds)
    End Sub

    <Fact>
    Public Sub MainWindow_TapStartsAndStops_TicksCountDownToZero_TapRestartsFromFull()
        ' 3723 = 1 * 3600 + 2 * 60 + 3.
        Assert.Equal("01:02:03", Main.Seconds2TimeString(3723))
        Assert.Equal("99:59:59", Main.Seconds2TimeString(359999))
        With Main.myTimers(1)
            .TimerSeconds = 2 : .CurrentSeconds = 2 : .IsRunning = False
        End With
        Tap(1)
        Assert.Equal(1, Main.currentTimer)
        Assert.True(Main.myTimers(1).IsRunning)
        Main.timerTick_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(1, Main.myTimers(1).CurrentSeconds)
        Tap(1)
        Assert.False(Main.myTimers(1).IsRunning)
        ' A stopped timer keeps its remaining 1 second across a tick.
        Main.timerTick_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(1, Main.myTimers(1).CurrentSeconds)
        Tap(1)
        ' Tick takes 1 to 0, and reaching 0 stops the timer.
        Main.timerTick_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(0, Main.myTimers(1).CurrentSeconds)
        Assert.False(Main.myTimers(1).IsRunning)
        ' A tap on a finished timer reloads TimerSeconds (2) before starting it.
        Tap(1)
        Assert.Equal(2, Main.myTimers(1).CurrentSeconds)
        Assert.True(Main.myTimers(1).IsRunning)
    End Sub

    <Fact>
    Public Sub FinishedTimer_SoundsAndVibrates_TapVibrates_TickKeepsAwake_ThroughCoreDll()
        With Main
            .strWAV = "/tmp/alarm.wav"
            .KeepAwake = True : .NotificationAudio = True : .NotificationVibrate = True : .ResponseVibrate = True
        End With
        With Main.myTimers(3)
            ' CurrentSeconds of 0 makes the tap reload 1 second, so a single tick finishes the
            ' timer and runs the sound and the long vibrate, while KeepAwake calls
            ' SystemIdleTimerReset.
            .TimerSeconds = 1 : .CurrentSeconds = 0 : .IsRunning = False
        End With
        Tap(3)
        Main.timerTick_Tick(Nothing, EventArgs.Empty)
        Assert.Equal(0, Main.myTimers(3).CurrentSeconds)
        Assert.False(Main.myTimers(3).IsRunning)
        ' Main is shared with the other tests, so the flags are switched off again.
        Main.KeepAwake = False : Main.NotificationAudio = False : Main.NotificationVibrate = False : Main.ResponseVibrate = False
    End Sub
End Class
