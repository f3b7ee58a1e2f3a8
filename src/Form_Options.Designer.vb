<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_Options
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents menuCancel As System.Windows.Forms.MenuItem
    Friend WithEvents menuOK As System.Windows.Forms.MenuItem
    Friend WithEvents chkKeepAwake As System.Windows.Forms.CheckBox
    Friend WithEvents txtBackground As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNotification As System.Windows.Forms.TextBox
    Friend WithEvents chkPlaySound As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotificationVibrate As System.Windows.Forms.CheckBox
    Friend WithEvents chkResponseVibrate As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.menuCancel = New System.Windows.Forms.MenuItem()
        Me.menuOK = New System.Windows.Forms.MenuItem()
        Me.chkKeepAwake = New System.Windows.Forms.CheckBox()
        Me.txtBackground = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNotification = New System.Windows.Forms.TextBox()
        Me.chkPlaySound = New System.Windows.Forms.CheckBox()
        Me.chkNotificationVibrate = New System.Windows.Forms.CheckBox()
        Me.chkResponseVibrate = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.menuCancel)
        Me.mainMenu1.MenuItems.Add(Me.menuOK)
        '
        'menuCancel
        '
        Me.menuCancel.Text = "Cancel"
        '
        'menuOK
        '
        Me.menuOK.Text = "OK"
        '
        'chkKeepAwake
        '
        Me.chkKeepAwake.ForeColor = System.Drawing.Color.White
        Me.chkKeepAwake.Location = New System.Drawing.Point(3, 117)
        Me.chkKeepAwake.Name = "chkKeepAwake"
        Me.chkKeepAwake.Size = New System.Drawing.Size(234, 18)
        Me.chkKeepAwake.TabIndex = 3
        Me.chkKeepAwake.Text = "Don't power off the device"
        '
        'txtBackground
        '
        Me.txtBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtBackground.ForeColor = System.Drawing.Color.White
        Me.txtBackground.Location = New System.Drawing.Point(3, 25)
        Me.txtBackground.Name = "txtBackground"
        Me.txtBackground.Size = New System.Drawing.Size(234, 21)
        Me.txtBackground.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 15)
        Me.Label1.Text = "Background bitmap:"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(3, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(234, 15)
        Me.Label2.Text = "Notification wave:"
        '
        'txtNotification
        '
        Me.txtNotification.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtNotification.ForeColor = System.Drawing.Color.White
        Me.txtNotification.Location = New System.Drawing.Point(3, 76)
        Me.txtNotification.Name = "txtNotification"
        Me.txtNotification.Size = New System.Drawing.Size(234, 21)
        Me.txtNotification.TabIndex = 2
        '
        'chkPlaySound
        '
        Me.chkPlaySound.ForeColor = System.Drawing.Color.White
        Me.chkPlaySound.Location = New System.Drawing.Point(3, 141)
        Me.chkPlaySound.Name = "chkPlaySound"
        Me.chkPlaySound.Size = New System.Drawing.Size(234, 18)
        Me.chkPlaySound.TabIndex = 4
        Me.chkPlaySound.Text = "Enable audio notification"
        '
        'chkNotificationVibrate
        '
        Me.chkNotificationVibrate.ForeColor = System.Drawing.Color.White
        Me.chkNotificationVibrate.Location = New System.Drawing.Point(3, 165)
        Me.chkNotificationVibrate.Name = "chkNotificationVibrate"
        Me.chkNotificationVibrate.Size = New System.Drawing.Size(234, 18)
        Me.chkNotificationVibrate.TabIndex = 5
        Me.chkNotificationVibrate.Text = "Enable vibrate notification"
        '
        'chkResponseVibrate
        '
        Me.chkResponseVibrate.ForeColor = System.Drawing.Color.White
        Me.chkResponseVibrate.Location = New System.Drawing.Point(3, 189)
        Me.chkResponseVibrate.Name = "chkResponseVibrate"
        Me.chkResponseVibrate.Size = New System.Drawing.Size(234, 18)
        Me.chkResponseVibrate.TabIndex = 6
        Me.chkResponseVibrate.Text = "Enable vibrate response"
        '
        'form_Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.chkResponseVibrate)
        Me.Controls.Add(Me.chkNotificationVibrate)
        Me.Controls.Add(Me.chkPlaySound)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNotification)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBackground)
        Me.Controls.Add(Me.chkKeepAwake)
        Me.ForeColor = System.Drawing.Color.White
        Me.Menu = Me.mainMenu1
        Me.Name = "form_Options"
        Me.Text = "Options"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
