<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmadd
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.bttnadd = New System.Windows.Forms.Button()
        Me.bttndone = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(11, 23)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(243, 20)
        Me.txtname.TabIndex = 0
        '
        'bttnadd
        '
        Me.bttnadd.Location = New System.Drawing.Point(267, 16)
        Me.bttnadd.Name = "bttnadd"
        Me.bttnadd.Size = New System.Drawing.Size(66, 30)
        Me.bttnadd.TabIndex = 1
        Me.bttnadd.Text = "Add"
        Me.bttnadd.UseVisualStyleBackColor = True
        '
        'bttndone
        '
        Me.bttndone.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bttndone.Location = New System.Drawing.Point(339, 16)
        Me.bttndone.Name = "bttndone"
        Me.bttndone.Size = New System.Drawing.Size(66, 30)
        Me.bttndone.TabIndex = 2
        Me.bttndone.Text = "Done"
        Me.bttndone.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(246, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Type name below and click ""Add"" (or press Enter)."
        '
        'frmadd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 54)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bttndone)
        Me.Controls.Add(Me.bttnadd)
        Me.Controls.Add(Me.txtname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmadd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add names..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents bttnadd As System.Windows.Forms.Button
    Friend WithEvents bttndone As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
