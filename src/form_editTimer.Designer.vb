<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_editTimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.menuCancel = New System.Windows.Forms.MenuItem()
        Me.menuOK = New System.Windows.Forms.MenuItem()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.butHoursUp = New System.Windows.Forms.Button()
        Me.butHoursDown = New System.Windows.Forms.Button()
        Me.butMinutesDown = New System.Windows.Forms.Button()
        Me.butMinutesUp = New System.Windows.Forms.Button()
        Me.butSecondsDown = New System.Windows.Forms.Button()
        Me.butSecondsUp = New System.Windows.Forms.Button()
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
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtDescription.ForeColor = System.Drawing.Color.White
        Me.txtDescription.Location = New System.Drawing.Point(3, 3)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(234, 21)
        Me.txtDescription.TabIndex = 1
        '
        'butHoursUp
        '
        Me.butHoursUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butHoursUp.ForeColor = System.Drawing.Color.White
        Me.butHoursUp.Location = New System.Drawing.Point(35, 139)
        Me.butHoursUp.Name = "butHoursUp"
        Me.butHoursUp.Size = New System.Drawing.Size(52, 49)
        Me.butHoursUp.TabIndex = 2
        Me.butHoursUp.Text = "H+"
        '
        'butHoursDown
        '
        Me.butHoursDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butHoursDown.ForeColor = System.Drawing.Color.White
        Me.butHoursDown.Location = New System.Drawing.Point(35, 194)
        Me.butHoursDown.Name = "butHoursDown"
        Me.butHoursDown.Size = New System.Drawing.Size(52, 49)
        Me.butHoursDown.TabIndex = 3
        Me.butHoursDown.Text = "H-"
        '
        'butMinutesDown
        '
        Me.butMinutesDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butMinutesDown.ForeColor = System.Drawing.Color.White
        Me.butMinutesDown.Location = New System.Drawing.Point(93, 194)
        Me.butMinutesDown.Name = "butMinutesDown"
        Me.butMinutesDown.Size = New System.Drawing.Size(52, 49)
        Me.butMinutesDown.TabIndex = 5
        Me.butMinutesDown.Text = "M-"
        '
        'butMinutesUp
        '
        Me.butMinutesUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butMinutesUp.ForeColor = System.Drawing.Color.White
        Me.butMinutesUp.Location = New System.Drawing.Point(93, 139)
        Me.butMinutesUp.Name = "butMinutesUp"
        Me.butMinutesUp.Size = New System.Drawing.Size(52, 49)
        Me.butMinutesUp.TabIndex = 4
        Me.butMinutesUp.Text = "M+"
        '
        'butSecondsDown
        '
        Me.butSecondsDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSecondsDown.ForeColor = System.Drawing.Color.White
        Me.butSecondsDown.Location = New System.Drawing.Point(151, 194)
        Me.butSecondsDown.Name = "butSecondsDown"
        Me.butSecondsDown.Size = New System.Drawing.Size(52, 49)
        Me.butSecondsDown.TabIndex = 7
        Me.butSecondsDown.Text = "S-"
        '
        'butSecondsUp
        '
        Me.butSecondsUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butSecondsUp.ForeColor = System.Drawing.Color.White
        Me.butSecondsUp.Location = New System.Drawing.Point(151, 139)
        Me.butSecondsUp.Name = "butSecondsUp"
        Me.butSecondsUp.Size = New System.Drawing.Size(52, 49)
        Me.butSecondsUp.TabIndex = 6
        Me.butSecondsUp.Text = "S+"
        '
        'form_editTimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.butSecondsDown)
        Me.Controls.Add(Me.butSecondsUp)
        Me.Controls.Add(Me.butMinutesDown)
        Me.Controls.Add(Me.butMinutesUp)
        Me.Controls.Add(Me.butHoursDown)
        Me.Controls.Add(Me.butHoursUp)
        Me.Controls.Add(Me.txtDescription)
        Me.Menu = Me.mainMenu1
        Me.Name = "form_editTimer"
        Me.Text = "Edit timer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuCancel As System.Windows.Forms.MenuItem
    Friend WithEvents menuOK As System.Windows.Forms.MenuItem
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents butHoursUp As System.Windows.Forms.Button
    Friend WithEvents butHoursDown As System.Windows.Forms.Button
    Friend WithEvents butMinutesDown As System.Windows.Forms.Button
    Friend WithEvents butMinutesUp As System.Windows.Forms.Button
    Friend WithEvents butSecondsDown As System.Windows.Forms.Button
    Friend WithEvents butSecondsUp As System.Windows.Forms.Button
End Class
