<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.menuEdit = New System.Windows.Forms.MenuItem()
        Me.menuOptions = New System.Windows.Forms.MenuItem()
        Me.timerTick = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.menuEdit)
        Me.mainMenu1.MenuItems.Add(Me.menuOptions)
        '
        'menuEdit
        '
        Me.menuEdit.Text = "Edit"
        '
        'menuOptions
        '
        Me.menuOptions.Text = "Options"
        '
        'timerTick
        '
        Me.timerTick.Enabled = True
        Me.timerTick.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ForeColor = System.Drawing.Color.White
        Me.Menu = Me.mainMenu1
        Me.Name = "Form1"
        Me.Text = "TouchWatch"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents menuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents timerTick As System.Windows.Forms.Timer
End Class
