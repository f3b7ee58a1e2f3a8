' A settings dialog that fills its text boxes and check boxes from Form1's fields when it loads,
' and copies the edited values back to Form1 only when it is closed with OK. The two menu handlers
' just set DialogResult, which closes the form, and the Closing handler then reads that result to
' decide whether to save.
Imports System.ComponentModel

Public Class form_Options

    ' cancel
    Private Sub menuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCancel.Click
        ' return result of form close
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ' OK
    Private Sub menuOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOK.Click
        ' return result of form close
        Me.DialogResult = DialogResult.OK
    End Sub

    ' closing the form
    Private Sub form_Options_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Cancel or any other way of closing, such as the title bar, leaves Form1's settings
        ' untouched.
        If Me.DialogResult = DialogResult.OK Then
            With Form1
                .strBackground = txtBackground.Text
                .strWAV = txtNotification.Text
                .KeepAwake = chkKeepAwake.Checked
                .NotificationAudio = chkPlaySound.Checked
                .NotificationVibrate = chkNotificationVibrate.Checked
                .ResponseVibrate = chkResponseVibrate.Checked
            End With
        End If
    End Sub

    ' loading the form
    Private Sub form_Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' set defaults
        With Form1
            txtBackground.Text = .strBackground
            txtNotification.Text = .strWAV
            ' Check boxes are only ever set to True here, so a False setting leaves the box in
            ' whatever state it already had.
            If .KeepAwake Then chkKeepAwake.Checked = True
            If .NotificationAudio Then chkPlaySound.Checked = True
            If .NotificationVibrate Then chkNotificationVibrate.Checked = True
            If .ResponseVibrate Then chkResponseVibrate.Checked = True
        End With
    End Sub
End Class
