<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmaddnumrange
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
        Me.lblfrom = New System.Windows.Forms.Label()
        Me.nudfrom = New System.Windows.Forms.NumericUpDown()
        Me.lblto = New System.Windows.Forms.Label()
        Me.nudto = New System.Windows.Forms.NumericUpDown()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        CType(Me.nudfrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblfrom
        '
        Me.lblfrom.AutoSize = True
        Me.lblfrom.Location = New System.Drawing.Point(12, 16)
        Me.lblfrom.Name = "lblfrom"
        Me.lblfrom.Text = "From:"
        '
        'nudfrom
        '
        Me.nudfrom.Location = New System.Drawing.Point(60, 12)
        Me.nudfrom.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudfrom.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudfrom.Name = "nudfrom"
        Me.nudfrom.Size = New System.Drawing.Size(80, 20)
        Me.nudfrom.TabIndex = 0
        Me.nudfrom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblto
        '
        Me.lblto.AutoSize = True
        Me.lblto.Location = New System.Drawing.Point(150, 16)
        Me.lblto.Name = "lblto"
        Me.lblto.Text = "To:"
        '
        'nudto
        '
        Me.nudto.Location = New System.Drawing.Point(185, 12)
        Me.nudto.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudto.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.nudto.Name = "nudto"
        Me.nudto.Size = New System.Drawing.Size(80, 20)
        Me.nudto.TabIndex = 1
        Me.nudto.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(117, 48)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(198, 48)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmaddnumrange
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(280, 84)
        Me.Controls.Add(Me.lblfrom)
        Me.Controls.Add(Me.nudfrom)
        Me.Controls.Add(Me.lblto)
        Me.Controls.Add(Me.nudto)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmaddnumrange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add range of numbers..."
        CType(Me.nudfrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblfrom As System.Windows.Forms.Label
    Friend WithEvents nudfrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblto As System.Windows.Forms.Label
    Friend WithEvents nudto As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
