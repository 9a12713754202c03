<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Demo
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Continue_Button = New System.Windows.Forms.Button()
        Me.OrderNow_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.savingpro = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Continue_Button
        '
        Me.Continue_Button.Image = Global.ExcelToAccess.My.Resources.Resources._continue
        Me.Continue_Button.Location = New System.Drawing.Point(24, 190)
        Me.Continue_Button.Name = "Continue_Button"
        Me.Continue_Button.Size = New System.Drawing.Size(110, 40)
        Me.Continue_Button.TabIndex = 0
        Me.Continue_Button.Text = "Continue"
        '
        'OrderNow_Button
        '
        Me.OrderNow_Button.Image = Global.ExcelToAccess.My.Resources.Resources.ordernow
        Me.OrderNow_Button.Location = New System.Drawing.Point(145, 190)
        Me.OrderNow_Button.Name = "OrderNow_Button"
        Me.OrderNow_Button.Size = New System.Drawing.Size(110, 40)
        Me.OrderNow_Button.TabIndex = 1
        Me.OrderNow_Button.Text = "Order Now"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Image = Global.ExcelToAccess.My.Resources.Resources.cancelnow
        Me.Cancel_Button.Location = New System.Drawing.Point(266, 190)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(110, 40)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'savingpro
        '
        Me.savingpro.Name = "savingpro"
        Me.savingpro.Visible = False
        '
        'Demo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.ExcelToAccess.My.Resources.Resources.XLS_2_MDB_demo_warning_green
        Me.ClientSize = New System.Drawing.Size(400, 250)
        Me.Controls.Add(Me.Continue_Button)
        Me.Controls.Add(Me.OrderNow_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.savingpro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Demo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Demo Version"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Continue_Button As System.Windows.Forms.Button
    Friend WithEvents OrderNow_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents savingpro As System.Windows.Forms.Label
End Class
