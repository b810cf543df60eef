<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmdonate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bttndonate = New System.Windows.Forms.Button()
        Me.chknoshow = New System.Windows.Forms.CheckBox()
        Me.bttnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 36)
        Me.Label1.Text = "If you enjoy this program, please consider making a donation to support it."
        '
        'bttndonate
        '
        Me.bttndonate.Location = New System.Drawing.Point(12, 56)
        Me.bttndonate.Name = "bttndonate"
        Me.bttndonate.Size = New System.Drawing.Size(90, 23)
        Me.bttndonate.TabIndex = 0
        Me.bttndonate.Text = "Donate"
        '
        'chknoshow
        '
        Me.chknoshow.AutoSize = True
        Me.chknoshow.Location = New System.Drawing.Point(12, 94)
        Me.chknoshow.Name = "chknoshow"
        Me.chknoshow.TabIndex = 1
        Me.chknoshow.Text = "Don't show this again"
        '
        'bttnclose
        '
        Me.bttnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttnclose.Location = New System.Drawing.Point(245, 90)
        Me.bttnclose.Name = "bttnclose"
        Me.bttnclose.Size = New System.Drawing.Size(67, 23)
        Me.bttnclose.TabIndex = 2
        Me.bttnclose.Text = "Close"
        '
        'frmdonate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bttnclose
        Me.ClientSize = New System.Drawing.Size(324, 125)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bttndonate)
        Me.Controls.Add(Me.chknoshow)
        Me.Controls.Add(Me.bttnclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmdonate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Please Donate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bttndonate As System.Windows.Forms.Button
    Friend WithEvents chknoshow As System.Windows.Forms.CheckBox
    Friend WithEvents bttnclose As System.Windows.Forms.Button
End Class
