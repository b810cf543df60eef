<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHat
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHat))
        Me.pnlhat = New System.Windows.Forms.Panel()
        Me.lblpreptxt = New System.Windows.Forms.Label()
        Me.wmp = New AxWMPLib.AxWindowsMediaPlayer()
        Me.pnlname2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlname = New System.Windows.Forms.Panel()
        Me.lblname = New System.Windows.Forms.Label()
        Me.pichat = New System.Windows.Forms.PictureBox()
        Me.tmrout = New System.Windows.Forms.Timer(Me.components)
        Me.bttnpick = New System.Windows.Forms.Button()
        Me.tmrtwinkle = New System.Windows.Forms.Timer(Me.components)
        Me.tmrtype = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tmrin = New System.Windows.Forms.Timer(Me.components)
        Me.tslist = New System.Windows.Forms.ToolStrip()
        Me.tsbprint = New System.Windows.Forms.ToolStripButton()
        Me.tsbsave = New System.Windows.Forms.ToolStripButton()
        Me.tsbclip = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbreset = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbmute = New System.Windows.Forms.ToolStripButton()
        Me.tsbmusic = New System.Windows.Forms.ToolStripButton()
        Me.listprintdoc = New System.Drawing.Printing.PrintDocument()
        Me.listprintdlg = New System.Windows.Forms.PrintPreviewDialog()
        Me.savedialog = New System.Windows.Forms.SaveFileDialog()
        Me.lvselnames = New System.Windows.Forms.ListView()
        Me.number = New System.Windows.Forms.ColumnHeader()
        Me.selname = New System.Windows.Forms.ColumnHeader()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nud = New System.Windows.Forms.NumericUpDown()
        Me.pnlnum = New System.Windows.Forms.Panel()
        Me.tmrsplash = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.mnutheme = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuthemehat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuthemebucket = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuthemechest = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.pnlhat.SuspendLayout()
        CType(Me.wmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlname2.SuspendLayout()
        Me.pnlname.SuspendLayout()
        CType(Me.pichat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tslist.SuspendLayout()
        CType(Me.nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlnum.SuspendLayout()
        Me.mnutheme.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlhat
        '
        Me.pnlhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlhat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlhat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlhat.Controls.Add(Me.lblpreptxt)
        Me.pnlhat.Controls.Add(Me.wmp)
        Me.pnlhat.Controls.Add(Me.pnlname2)
        Me.pnlhat.Controls.Add(Me.pnlname)
        Me.pnlhat.Controls.Add(Me.pichat)
        Me.pnlhat.Location = New System.Drawing.Point(12, 0)
        Me.pnlhat.Name = "pnlhat"
        Me.pnlhat.Size = New System.Drawing.Size(397, 399)
        Me.pnlhat.TabIndex = 0
        '
        'lblpreptxt
        '
        Me.lblpreptxt.BackColor = System.Drawing.Color.Transparent
        Me.lblpreptxt.Location = New System.Drawing.Point(3, 5)
        Me.lblpreptxt.Name = "lblpreptxt"
        Me.lblpreptxt.Size = New System.Drawing.Size(390, 36)
        Me.lblpreptxt.TabIndex = 8
        Me.lblpreptxt.Visible = False
        '
        'wmp
        '
        Me.wmp.Enabled = True
        Me.wmp.Location = New System.Drawing.Point(76, 65)
        Me.wmp.Name = "wmp"
        Me.wmp.OcxState = CType(resources.GetObject("wmp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmp.Size = New System.Drawing.Size(75, 23)
        Me.wmp.TabIndex = 7
        Me.wmp.Visible = False
        '
        'pnlname2
        '
        Me.pnlname2.AutoScroll = True
        Me.pnlname2.BackColor = System.Drawing.Color.Transparent
        Me.pnlname2.Controls.Add(Me.Label3)
        Me.pnlname2.Location = New System.Drawing.Point(64, 229)
        Me.pnlname2.Name = "pnlname2"
        Me.pnlname2.Size = New System.Drawing.Size(269, 146)
        Me.pnlname2.TabIndex = 6
        Me.pnlname2.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Freebooter", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.Label3.Location = New System.Drawing.Point(79, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlname
        '
        Me.pnlname.AutoScroll = True
        Me.pnlname.BackColor = System.Drawing.Color.Transparent
        Me.pnlname.Controls.Add(Me.lblname)
        Me.pnlname.Location = New System.Drawing.Point(66, 161)
        Me.pnlname.Name = "pnlname"
        Me.pnlname.Size = New System.Drawing.Size(269, 146)
        Me.pnlname.TabIndex = 5
        Me.pnlname.Visible = False
        '
        'lblname
        '
        Me.lblname.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblname.AutoSize = True
        Me.lblname.Font = New System.Drawing.Font("Freebooter", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.lblname.Location = New System.Drawing.Point(79, 35)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(0, 27)
        Me.lblname.TabIndex = 0
        Me.lblname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pichat
        '
        Me.pichat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pichat.Image = CType(resources.GetObject("pichat.Image"), System.Drawing.Image)
        Me.pichat.Location = New System.Drawing.Point(0, 0)
        Me.pichat.Name = "pichat"
        Me.pichat.Size = New System.Drawing.Size(397, 399)
        Me.pichat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pichat.TabIndex = 0
        Me.pichat.TabStop = False
        '
        'tmrout
        '
        '
        'bttnpick
        '
        Me.bttnpick.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bttnpick.Location = New System.Drawing.Point(46, 433)
        Me.bttnpick.Name = "bttnpick"
        Me.bttnpick.Size = New System.Drawing.Size(327, 51)
        Me.bttnpick.TabIndex = 1
        Me.bttnpick.Text = "Draw Name(s)"
        Me.bttnpick.UseVisualStyleBackColor = True
        '
        'tmrtwinkle
        '
        Me.tmrtwinkle.Interval = 200
        '
        'tmrtype
        '
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(411, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selected names:"
        '
        'tmrin
        '
        '
        'tslist
        '
        Me.tslist.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tslist.AutoSize = False
        Me.tslist.Dock = System.Windows.Forms.DockStyle.None
        Me.tslist.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tslist.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tslist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbprint, Me.tsbsave, Me.tsbclip, Me.ToolStripSeparator1, Me.tsbreset, Me.ToolStripSeparator2, Me.tsbmute, Me.tsbmusic})
        Me.tslist.Location = New System.Drawing.Point(417, 382)
        Me.tslist.Name = "tslist"
        Me.tslist.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tslist.Size = New System.Drawing.Size(238, 39)
        Me.tslist.TabIndex = 4
        Me.tslist.Text = "ToolStrip1"
        '
        'tsbprint
        '
        Me.tsbprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbprint.Image = CType(resources.GetObject("tsbprint.Image"), System.Drawing.Image)
        Me.tsbprint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbprint.Name = "tsbprint"
        Me.tsbprint.Size = New System.Drawing.Size(36, 36)
        Me.tsbprint.Text = "ToolStripButton1"
        Me.tsbprint.ToolTipText = "Print results"
        '
        'tsbsave
        '
        Me.tsbsave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbsave.Image = CType(resources.GetObject("tsbsave.Image"), System.Drawing.Image)
        Me.tsbsave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbsave.Name = "tsbsave"
        Me.tsbsave.Size = New System.Drawing.Size(36, 36)
        Me.tsbsave.Text = "ToolStripButton2"
        Me.tsbsave.ToolTipText = "Save results to text file"
        '
        'tsbclip
        '
        Me.tsbclip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbclip.Image = CType(resources.GetObject("tsbclip.Image"), System.Drawing.Image)
        Me.tsbclip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbclip.Name = "tsbclip"
        Me.tsbclip.Size = New System.Drawing.Size(36, 36)
        Me.tsbclip.Text = "ToolStripButton3"
        Me.tsbclip.ToolTipText = "Copy results to Clipboard"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.SystemColors.Control
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'tsbreset
        '
        Me.tsbreset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbreset.Image = CType(resources.GetObject("tsbreset.Image"), System.Drawing.Image)
        Me.tsbreset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbreset.Name = "tsbreset"
        Me.tsbreset.Size = New System.Drawing.Size(36, 36)
        Me.tsbreset.Text = "ToolStripButton1"
        Me.tsbreset.ToolTipText = "Reset list and start over"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'tsbmute
        '
        Me.tsbmute.CheckOnClick = True
        Me.tsbmute.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbmute.Image = My.Resources.Resources.soundon
        Me.tsbmute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbmute.Name = "tsbmute"
        Me.tsbmute.Size = New System.Drawing.Size(36, 36)
        Me.tsbmute.ToolTipText = "Mute sound effects"
        '
        'tsbmusic
        '
        Me.tsbmusic.Checked = True
        Me.tsbmusic.CheckOnClick = True
        Me.tsbmusic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsbmusic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbmusic.Image = CType(resources.GetObject("tsbmusic.Image"), System.Drawing.Image)
        Me.tsbmusic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbmusic.Name = "tsbmusic"
        Me.tsbmusic.Size = New System.Drawing.Size(36, 36)
        Me.tsbmusic.Text = "Toggle music"
        Me.tsbmusic.ToolTipText = "Toggle music"
        '
        'listprintdlg
        '
        Me.listprintdlg.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.listprintdlg.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.listprintdlg.ClientSize = New System.Drawing.Size(400, 300)
        Me.listprintdlg.Document = Me.listprintdoc
        Me.listprintdlg.Enabled = True
        Me.listprintdlg.Icon = CType(resources.GetObject("listprintdlg.Icon"), System.Drawing.Icon)
        Me.listprintdlg.Name = "listprintdlg"
        Me.listprintdlg.Visible = False
        '
        'savedialog
        '
        Me.savedialog.DefaultExt = "*txt"
        Me.savedialog.Filter = "Text files|*.txt"
        Me.savedialog.Title = "Save list as..."
        '
        'lvselnames
        '
        Me.lvselnames.AllowColumnReorder = True
        Me.lvselnames.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvselnames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.number, Me.selname})
        Me.lvselnames.GridLines = True
        Me.lvselnames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvselnames.Location = New System.Drawing.Point(415, 20)
        Me.lvselnames.Name = "lvselnames"
        Me.lvselnames.Size = New System.Drawing.Size(238, 354)
        Me.lvselnames.TabIndex = 5
        Me.lvselnames.UseCompatibleStateImageBehavior = False
        Me.lvselnames.View = System.Windows.Forms.View.Details
        '
        'number
        '
        Me.number.Text = "#"
        Me.number.Width = 30
        '
        'selname
        '
        Me.selname.Text = "Name"
        Me.selname.Width = 600
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(45, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 34)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Number of names to draw at a time:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nud
        '
        Me.nud.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nud.Location = New System.Drawing.Point(151, 10)
        Me.nud.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud.Name = "nud"
        Me.nud.Size = New System.Drawing.Size(42, 26)
        Me.nud.TabIndex = 8
        Me.nud.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'pnlnum
        '
        Me.pnlnum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlnum.Controls.Add(Me.nud)
        Me.pnlnum.Controls.Add(Me.Label2)
        Me.pnlnum.Location = New System.Drawing.Point(418, 435)
        Me.pnlnum.Name = "pnlnum"
        Me.pnlnum.Size = New System.Drawing.Size(235, 48)
        Me.pnlnum.TabIndex = 6
        '
        'tmrsplash
        '
        Me.tmrsplash.Interval = 150
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(616, 4)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(40, 13)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Theme"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'mnutheme
        '
        Me.mnutheme.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuthemehat, Me.mnuthemebucket, Me.mnuthemechest})
        Me.mnutheme.Name = "mnutheme"
        Me.mnutheme.Size = New System.Drawing.Size(153, 70)
        '
        'mnuthemehat
        '
        Me.mnuthemehat.CheckOnClick = True
        Me.mnuthemehat.Name = "mnuthemehat"
        Me.mnuthemehat.Size = New System.Drawing.Size(152, 22)
        Me.mnuthemehat.Text = "Magic Hat"
        '
        'mnuthemebucket
        '
        Me.mnuthemebucket.CheckOnClick = True
        Me.mnuthemebucket.Name = "mnuthemebucket"
        Me.mnuthemebucket.Size = New System.Drawing.Size(152, 22)
        Me.mnuthemebucket.Text = "Beach Bucket"
        '
        'mnuthemechest
        '
        Me.mnuthemechest.CheckOnClick = True
        Me.mnuthemechest.Name = "mnuthemechest"
        Me.mnuthemechest.Size = New System.Drawing.Size(152, 22)
        Me.mnuthemechest.Text = "Treasure Chest"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel2.Location = New System.Drawing.Point(463, 489)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(163, 16)
        Me.LinkLabel2.TabIndex = 26
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Check out The Hat Deluxe"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(665, 512)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.pnlnum)
        Me.Controls.Add(Me.lvselnames)
        Me.Controls.Add(Me.tslist)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bttnpick)
        Me.Controls.Add(Me.pnlhat)
        Me.MinimumSize = New System.Drawing.Size(653, 546)
        Me.Name = "frmHat"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.[Show]
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "The Hat - Drawing Names"
        Me.pnlhat.ResumeLayout(False)
        CType(Me.wmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlname2.ResumeLayout(False)
        Me.pnlname2.PerformLayout()
        Me.pnlname.ResumeLayout(False)
        Me.pnlname.PerformLayout()
        CType(Me.pichat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tslist.ResumeLayout(False)
        Me.tslist.PerformLayout()
        CType(Me.nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlnum.ResumeLayout(False)
        Me.mnutheme.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlhat As System.Windows.Forms.Panel
    Friend WithEvents pichat As System.Windows.Forms.PictureBox
    Friend WithEvents tmrout As System.Windows.Forms.Timer
    Friend WithEvents bttnpick As System.Windows.Forms.Button
    Friend WithEvents tmrtwinkle As System.Windows.Forms.Timer
    Friend WithEvents pnlname As System.Windows.Forms.Panel
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents tmrtype As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tmrin As System.Windows.Forms.Timer
    Friend WithEvents tslist As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbsave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbclip As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbmute As System.Windows.Forms.ToolStripButton
    Friend WithEvents listprintdoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents listprintdlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents savedialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lvselnames As System.Windows.Forms.ListView
    Friend WithEvents number As System.Windows.Forms.ColumnHeader
    Friend WithEvents selname As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents tsbreset As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pnlnum As System.Windows.Forms.Panel
    Friend WithEvents tmrsplash As System.Windows.Forms.Timer
    Friend WithEvents pnlname2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents wmp As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents mnutheme As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuthemehat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuthemebucket As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuthemechest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbmusic As System.Windows.Forms.ToolStripButton
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblpreptxt As System.Windows.Forms.Label
End Class
