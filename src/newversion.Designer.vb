<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newversion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newversion))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.bttnupdate = New System.Windows.Forms.Button()
        Me.lbliversion = New System.Windows.Forms.Label()
        Me.lblnversion = New System.Windows.Forms.Label()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlprogress = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlprogress.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.Location = New System.Drawing.Point(362, 177)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 28)
        Me.Cancel_Button.TabIndex = 0
        Me.Cancel_Button.Text = "Cancel"
        '
        'bttnupdate
        '
        Me.bttnupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnupdate.Location = New System.Drawing.Point(277, 177)
        Me.bttnupdate.Name = "bttnupdate"
        Me.bttnupdate.Size = New System.Drawing.Size(80, 28)
        Me.bttnupdate.TabIndex = 8
        Me.bttnupdate.Text = "Update"
        Me.bttnupdate.UseVisualStyleBackColor = True
        '
        'lbliversion
        '
        Me.lbliversion.AutoSize = True
        Me.lbliversion.ForeColor = System.Drawing.Color.DarkRed
        Me.lbliversion.Location = New System.Drawing.Point(36, 42)
        Me.lbliversion.Name = "lbliversion"
        Me.lbliversion.Size = New System.Drawing.Size(86, 13)
        Me.lbliversion.TabIndex = 9
        Me.lbliversion.Text = "Installed version:"
        '
        'lblnversion
        '
        Me.lblnversion.AutoSize = True
        Me.lblnversion.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblnversion.Location = New System.Drawing.Point(35, 62)
        Me.lblnversion.Name = "lblnversion"
        Me.lblnversion.Size = New System.Drawing.Size(69, 13)
        Me.lblnversion.TabIndex = 10
        Me.lblnversion.Text = "New version:"
        '
        'lblmsg
        '
        Me.lblmsg.AutoSize = True
        Me.lblmsg.Location = New System.Drawing.Point(14, 14)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(233, 13)
        Me.lblmsg.TabIndex = 11
        Me.lblmsg.Text = "There is a new version of the program available!"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 57)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Click the Update button below to download and install the new version. (The progr" & _
    "am will be closed to perform the update.)"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(108, 3)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(133, 21)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Download progress:"
        '
        'pnlprogress
        '
        Me.pnlprogress.Controls.Add(Me.ProgressBar1)
        Me.pnlprogress.Controls.Add(Me.Label2)
        Me.pnlprogress.Location = New System.Drawing.Point(6, 177)
        Me.pnlprogress.Name = "pnlprogress"
        Me.pnlprogress.Size = New System.Drawing.Size(251, 32)
        Me.pnlprogress.TabIndex = 15
        Me.pnlprogress.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(14, 145)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(145, 13)
        Me.LinkLabel1.TabIndex = 17
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here to see what's new."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(281, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(148, 148)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'newversion
        '
        Me.AcceptButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 217)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pnlprogress)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblmsg)
        Me.Controls.Add(Me.lblnversion)
        Me.Controls.Add(Me.lbliversion)
        Me.Controls.Add(Me.bttnupdate)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "newversion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Available"
        Me.pnlprogress.ResumeLayout(False)
        Me.pnlprogress.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents bttnupdate As System.Windows.Forms.Button
    Friend WithEvents lbliversion As System.Windows.Forms.Label
    Friend WithEvents lblnversion As System.Windows.Forms.Label
    Friend WithEvents lblmsg As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlprogress As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel

End Class
