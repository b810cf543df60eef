<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbhat = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.tsblistop = New System.Windows.Forms.ToolStripDropDownButton
        Me.SaveListAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnumanagelists = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadSavedListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuexport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuimport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbadd = New System.Windows.Forms.ToolStripDropDownButton
        Me.AddNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddRangeOfNumbersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbedit = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuselall = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnueditnames = New System.Windows.Forms.ToolStripMenuItem
        Me.mnunamecopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuremname = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuclrlist = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ReverseLastnamesFirstnamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbprint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbopt = New System.Windows.Forms.ToolStripButton
        Me.tsbhelp = New System.Windows.Forms.ToolStripDropDownButton
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FeedbackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckOutTheHatDeluxeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuhelpshare = New System.Windows.Forms.ToolStripDropDownButton
        Me.mnuhelpsharefb = New System.Windows.Forms.ToolStripMenuItem
        Me.TwitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PinterestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.gplusmnuitm = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.listprintdlg = New System.Windows.Forms.PrintPreviewDialog
        Me.listprintdoc = New System.Drawing.Printing.PrintDocument
        Me.status = New System.Windows.Forms.StatusBar
        Me.Panel1 = New System.Windows.Forms.StatusBarPanel
        Me.Panel2 = New System.Windows.Forms.StatusBarPanel
        Me.lvnames = New System.Windows.Forms.ListView
        Me.number = New System.Windows.Forms.ColumnHeader
        Me.selname = New System.Windows.Forms.ColumnHeader
        Me.mnulistpop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnulistpopselall = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.EditNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnulistpopcopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuclr = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrshuffle = New System.Windows.Forms.Timer(Me.components)
        Me.tmrflash = New System.Windows.Forms.Timer(Me.components)
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.tthelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.extdlg = New System.Windows.Forms.SaveFileDialog
        Me.bttnshuffle = New System.Windows.Forms.Button
        Me.bgshuffle = New System.ComponentModel.BackgroundWorker
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnulistpop.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbhat, Me.ToolStripSeparator11, Me.tsblistop, Me.ToolStripSeparator1, Me.tsbadd, Me.tsbedit, Me.tsbprint, Me.ToolStripSeparator2, Me.tsbopt, Me.tsbhelp, Me.mnuhelpshare})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(334, 31)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbhat
        '
        Me.tsbhat.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbhat.Image = CType(resources.GetObject("tsbhat.Image"), System.Drawing.Image)
        Me.tsbhat.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbhat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbhat.Name = "tsbhat"
        Me.tsbhat.Size = New System.Drawing.Size(28, 28)
        Me.tsbhat.Text = "tsbhat"
        Me.tsbhat.ToolTipText = "Draw names from Hat"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 31)
        '
        'tsblistop
        '
        Me.tsblistop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsblistop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveListAsToolStripMenuItem, Me.mnumanagelists, Me.LoadSavedListToolStripMenuItem, Me.ToolStripSeparator12, Me.mnuexport, Me.mnuimport})
        Me.tsblistop.Image = CType(resources.GetObject("tsblistop.Image"), System.Drawing.Image)
        Me.tsblistop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsblistop.Name = "tsblistop"
        Me.tsblistop.Size = New System.Drawing.Size(37, 28)
        Me.tsblistop.Text = "ToolStripButton3"
        Me.tsblistop.ToolTipText = "Save or load lists"
        '
        'SaveListAsToolStripMenuItem
        '
        Me.SaveListAsToolStripMenuItem.Image = CType(resources.GetObject("SaveListAsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveListAsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveListAsToolStripMenuItem.Name = "SaveListAsToolStripMenuItem"
        Me.SaveListAsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveListAsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.SaveListAsToolStripMenuItem.Text = "Save list as..."
        '
        'mnumanagelists
        '
        Me.mnumanagelists.Image = CType(resources.GetObject("mnumanagelists.Image"), System.Drawing.Image)
        Me.mnumanagelists.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnumanagelists.Name = "mnumanagelists"
        Me.mnumanagelists.Size = New System.Drawing.Size(207, 22)
        Me.mnumanagelists.Text = "Manage saved lists..."
        '
        'LoadSavedListToolStripMenuItem
        '
        Me.LoadSavedListToolStripMenuItem.Image = CType(resources.GetObject("LoadSavedListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LoadSavedListToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LoadSavedListToolStripMenuItem.Name = "LoadSavedListToolStripMenuItem"
        Me.LoadSavedListToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.LoadSavedListToolStripMenuItem.Text = "Saved lists"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(204, 6)
        '
        'mnuexport
        '
        Me.mnuexport.Image = CType(resources.GetObject("mnuexport.Image"), System.Drawing.Image)
        Me.mnuexport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuexport.Name = "mnuexport"
        Me.mnuexport.Size = New System.Drawing.Size(207, 22)
        Me.mnuexport.Text = "Export list to text file..."
        '
        'mnuimport
        '
        Me.mnuimport.Image = CType(resources.GetObject("mnuimport.Image"), System.Drawing.Image)
        Me.mnuimport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuimport.Name = "mnuimport"
        Me.mnuimport.Size = New System.Drawing.Size(207, 22)
        Me.mnuimport.Text = "Import list from text file..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbadd
        '
        Me.tsbadd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbadd.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNamesToolStripMenuItem, Me.ToolStripSeparator5, Me.ToolStripMenuItem1, Me.AddRangeOfNumbersToolStripMenuItem})
        Me.tsbadd.Image = CType(resources.GetObject("tsbadd.Image"), System.Drawing.Image)
        Me.tsbadd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbadd.Name = "tsbadd"
        Me.tsbadd.Size = New System.Drawing.Size(37, 28)
        Me.tsbadd.Text = "tsbadd"
        Me.tsbadd.ToolTipText = "Add names to list"
        '
        'AddNamesToolStripMenuItem
        '
        Me.AddNamesToolStripMenuItem.Image = CType(resources.GetObject("AddNamesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddNamesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AddNamesToolStripMenuItem.Name = "AddNamesToolStripMenuItem"
        Me.AddNamesToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl++"
        Me.AddNamesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus), System.Windows.Forms.Keys)
        Me.AddNamesToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.AddNamesToolStripMenuItem.Text = "Add individual names..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(262, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(265, 22)
        Me.ToolStripMenuItem1.Text = "Paste names from Clipboard"
        '
        'AddRangeOfNumbersToolStripMenuItem
        '
        Me.AddRangeOfNumbersToolStripMenuItem.Image = CType(resources.GetObject("AddRangeOfNumbersToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AddRangeOfNumbersToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AddRangeOfNumbersToolStripMenuItem.Name = "AddRangeOfNumbersToolStripMenuItem"
        Me.AddRangeOfNumbersToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AddRangeOfNumbersToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.AddRangeOfNumbersToolStripMenuItem.Text = "Add range of numbers..."
        '
        'tsbedit
        '
        Me.tsbedit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbedit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuselall, Me.ToolStripSeparator9, Me.mnueditnames, Me.mnunamecopy, Me.ToolStripSeparator6, Me.mnuremname, Me.mnuclrlist, Me.ToolStripSeparator7, Me.ReverseLastnamesFirstnamesToolStripMenuItem})
        Me.tsbedit.Image = CType(resources.GetObject("tsbedit.Image"), System.Drawing.Image)
        Me.tsbedit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbedit.Name = "tsbedit"
        Me.tsbedit.Size = New System.Drawing.Size(37, 28)
        Me.tsbedit.Text = "ToolStripButton1"
        Me.tsbedit.ToolTipText = "Edit selected names"
        '
        'mnuselall
        '
        Me.mnuselall.Image = CType(resources.GetObject("mnuselall.Image"), System.Drawing.Image)
        Me.mnuselall.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuselall.Name = "mnuselall"
        Me.mnuselall.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuselall.Size = New System.Drawing.Size(356, 22)
        Me.mnuselall.Text = "Select all"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(353, 6)
        '
        'mnueditnames
        '
        Me.mnueditnames.Image = CType(resources.GetObject("mnueditnames.Image"), System.Drawing.Image)
        Me.mnueditnames.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnueditnames.Name = "mnueditnames"
        Me.mnueditnames.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnueditnames.Size = New System.Drawing.Size(356, 22)
        Me.mnueditnames.Text = "Edit selected names"
        '
        'mnunamecopy
        '
        Me.mnunamecopy.Image = CType(resources.GetObject("mnunamecopy.Image"), System.Drawing.Image)
        Me.mnunamecopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnunamecopy.Name = "mnunamecopy"
        Me.mnunamecopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnunamecopy.Size = New System.Drawing.Size(356, 22)
        Me.mnunamecopy.Text = "Copy selected names to Clipboard"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(353, 6)
        '
        'mnuremname
        '
        Me.mnuremname.Image = CType(resources.GetObject("mnuremname.Image"), System.Drawing.Image)
        Me.mnuremname.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuremname.Name = "mnuremname"
        Me.mnuremname.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuremname.Size = New System.Drawing.Size(356, 22)
        Me.mnuremname.Text = "Remove selected names"
        '
        'mnuclrlist
        '
        Me.mnuclrlist.Image = CType(resources.GetObject("mnuclrlist.Image"), System.Drawing.Image)
        Me.mnuclrlist.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuclrlist.Name = "mnuclrlist"
        Me.mnuclrlist.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuclrlist.Size = New System.Drawing.Size(356, 22)
        Me.mnuclrlist.Text = "Clear list"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(353, 6)
        '
        'ReverseLastnamesFirstnamesToolStripMenuItem
        '
        Me.ReverseLastnamesFirstnamesToolStripMenuItem.Image = CType(resources.GetObject("ReverseLastnamesFirstnamesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReverseLastnamesFirstnamesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ReverseLastnamesFirstnamesToolStripMenuItem.Name = "ReverseLastnamesFirstnamesToolStripMenuItem"
        Me.ReverseLastnamesFirstnamesToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ReverseLastnamesFirstnamesToolStripMenuItem.Size = New System.Drawing.Size(356, 22)
        Me.ReverseLastnamesFirstnamesToolStripMenuItem.Text = "Reverse selected last names, first names"
        '
        'tsbprint
        '
        Me.tsbprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbprint.Image = CType(resources.GetObject("tsbprint.Image"), System.Drawing.Image)
        Me.tsbprint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbprint.Name = "tsbprint"
        Me.tsbprint.Size = New System.Drawing.Size(28, 28)
        Me.tsbprint.Text = "ToolStripButton4"
        Me.tsbprint.ToolTipText = "Print list"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbopt
        '
        Me.tsbopt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbopt.Image = CType(resources.GetObject("tsbopt.Image"), System.Drawing.Image)
        Me.tsbopt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbopt.Name = "tsbopt"
        Me.tsbopt.Size = New System.Drawing.Size(28, 28)
        Me.tsbopt.Text = "ToolStripButton5"
        Me.tsbopt.ToolTipText = "Program preferences"
        '
        'tsbhelp
        '
        Me.tsbhelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbhelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.ToolStripMenuItem3, Me.AboutToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.FeedbackToolStripMenuItem, Me.ToolStripSeparator3, Me.CheckOutTheHatDeluxeToolStripMenuItem})
        Me.tsbhelp.Image = CType(resources.GetObject("tsbhelp.Image"), System.Drawing.Image)
        Me.tsbhelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbhelp.Name = "tsbhelp"
        Me.tsbhelp.Size = New System.Drawing.Size(37, 28)
        Me.tsbhelp.Text = "ToolStripButton6"
        Me.tsbhelp.ToolTipText = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Image = CType(resources.GetObject("ContentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ContentsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ContentsToolStripMenuItem.Text = "Documentation..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem3.Text = "Support forum"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AboutToolStripMenuItem.Text = "About..."
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Image = CType(resources.GetObject("CheckForUpdatesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckForUpdatesToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for updates"
        '
        'FeedbackToolStripMenuItem
        '
        Me.FeedbackToolStripMenuItem.Image = CType(resources.GetObject("FeedbackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FeedbackToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FeedbackToolStripMenuItem.Name = "FeedbackToolStripMenuItem"
        Me.FeedbackToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.FeedbackToolStripMenuItem.Text = "Feedback"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(217, 6)
        '
        'CheckOutTheHatDeluxeToolStripMenuItem
        '
        Me.CheckOutTheHatDeluxeToolStripMenuItem.Image = CType(resources.GetObject("CheckOutTheHatDeluxeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CheckOutTheHatDeluxeToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CheckOutTheHatDeluxeToolStripMenuItem.Name = "CheckOutTheHatDeluxeToolStripMenuItem"
        Me.CheckOutTheHatDeluxeToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CheckOutTheHatDeluxeToolStripMenuItem.Text = "Check out The Hat Deluxe..."
        '
        'mnuhelpshare
        '
        Me.mnuhelpshare.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuhelpshare.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuhelpsharefb, Me.TwitterToolStripMenuItem, Me.PinterestToolStripMenuItem, Me.gplusmnuitm, Me.EmailToolStripMenuItem})
        Me.mnuhelpshare.Image = CType(resources.GetObject("mnuhelpshare.Image"), System.Drawing.Image)
        Me.mnuhelpshare.Name = "mnuhelpshare"
        Me.mnuhelpshare.Size = New System.Drawing.Size(37, 28)
        Me.mnuhelpshare.Text = "Share"
        Me.mnuhelpshare.ToolTipText = "Share ""The Hat"""
        '
        'mnuhelpsharefb
        '
        Me.mnuhelpsharefb.AutoSize = False
        Me.mnuhelpsharefb.Image = CType(resources.GetObject("mnuhelpsharefb.Image"), System.Drawing.Image)
        Me.mnuhelpsharefb.Name = "mnuhelpsharefb"
        Me.mnuhelpsharefb.Size = New System.Drawing.Size(160, 30)
        Me.mnuhelpsharefb.Text = "Facebook"
        '
        'TwitterToolStripMenuItem
        '
        Me.TwitterToolStripMenuItem.Image = CType(resources.GetObject("TwitterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TwitterToolStripMenuItem.Name = "TwitterToolStripMenuItem"
        Me.TwitterToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.TwitterToolStripMenuItem.Text = "Twitter"
        '
        'PinterestToolStripMenuItem
        '
        Me.PinterestToolStripMenuItem.Image = CType(resources.GetObject("PinterestToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PinterestToolStripMenuItem.Name = "PinterestToolStripMenuItem"
        Me.PinterestToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.PinterestToolStripMenuItem.Text = "Pinterest"
        '
        'gplusmnuitm
        '
        Me.gplusmnuitm.Image = CType(resources.GetObject("gplusmnuitm.Image"), System.Drawing.Image)
        Me.gplusmnuitm.Name = "gplusmnuitm"
        Me.gplusmnuitm.Size = New System.Drawing.Size(125, 22)
        Me.gplusmnuitm.Text = "Google+"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Image = CType(resources.GetObject("EmailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.EmailToolStripMenuItem.Text = "Email"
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
        'listprintdoc
        '
        '
        'status
        '
        Me.status.Location = New System.Drawing.Point(0, 317)
        Me.status.Name = "status"
        Me.status.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.Panel1, Me.Panel2})
        Me.status.ShowPanels = True
        Me.status.Size = New System.Drawing.Size(334, 21)
        Me.status.TabIndex = 3
        Me.status.Text = "0 items"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Text = "List:"
        Me.Panel1.Width = 217
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Text = "0 items"
        '
        'lvnames
        '
        Me.lvnames.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvnames.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.number, Me.selname})
        Me.lvnames.ContextMenuStrip = Me.mnulistpop
        Me.lvnames.FullRowSelect = True
        Me.lvnames.GridLines = True
        Me.lvnames.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvnames.HideSelection = False
        Me.lvnames.Location = New System.Drawing.Point(0, 34)
        Me.lvnames.Name = "lvnames"
        Me.lvnames.Size = New System.Drawing.Size(334, 240)
        Me.lvnames.TabIndex = 6
        Me.lvnames.UseCompatibleStateImageBehavior = False
        Me.lvnames.View = System.Windows.Forms.View.Details
        '
        'number
        '
        Me.number.Text = "#"
        Me.number.Width = 26
        '
        'selname
        '
        Me.selname.Text = "Name"
        Me.selname.Width = 304
        '
        'mnulistpop
        '
        Me.mnulistpop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnulistpopselall, Me.ToolStripSeparator10, Me.EditNameToolStripMenuItem, Me.mnulistpopcopy, Me.ToolStripSeparator4, Me.RemoveToolStripMenuItem, Me.mnuclr, Me.ToolStripSeparator8, Me.ToolStripMenuItem4})
        Me.mnulistpop.Name = "mnulistpop"
        Me.mnulistpop.Size = New System.Drawing.Size(284, 154)
        '
        'mnulistpopselall
        '
        Me.mnulistpopselall.Image = CType(resources.GetObject("mnulistpopselall.Image"), System.Drawing.Image)
        Me.mnulistpopselall.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnulistpopselall.Name = "mnulistpopselall"
        Me.mnulistpopselall.Size = New System.Drawing.Size(283, 22)
        Me.mnulistpopselall.Text = "Select all"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(280, 6)
        '
        'EditNameToolStripMenuItem
        '
        Me.EditNameToolStripMenuItem.Image = CType(resources.GetObject("EditNameToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditNameToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.EditNameToolStripMenuItem.Name = "EditNameToolStripMenuItem"
        Me.EditNameToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.EditNameToolStripMenuItem.Text = "Edit selected names"
        '
        'mnulistpopcopy
        '
        Me.mnulistpopcopy.Image = CType(resources.GetObject("mnulistpopcopy.Image"), System.Drawing.Image)
        Me.mnulistpopcopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnulistpopcopy.Name = "mnulistpopcopy"
        Me.mnulistpopcopy.Size = New System.Drawing.Size(283, 22)
        Me.mnulistpopcopy.Text = "Copy selected names to Clipboard"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(280, 6)
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Image = CType(resources.GetObject("RemoveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove selected names"
        '
        'mnuclr
        '
        Me.mnuclr.Image = CType(resources.GetObject("mnuclr.Image"), System.Drawing.Image)
        Me.mnuclr.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuclr.Name = "mnuclr"
        Me.mnuclr.Size = New System.Drawing.Size(283, 22)
        Me.mnuclr.Text = "Clear list"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(280, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(283, 22)
        Me.ToolStripMenuItem4.Text = "Reverse selected last names, first names"
        '
        'tmrshuffle
        '
        '
        'tmrflash
        '
        Me.tmrflash.Interval = 200
        '
        'ofd
        '
        Me.ofd.Filter = "Text Files|*.txt|All files|*.*"
        Me.ofd.Title = "Import names from text file..."
        '
        'tthelp
        '
        Me.tthelp.AutoPopDelay = 5000
        Me.tthelp.BackColor = System.Drawing.Color.Firebrick
        Me.tthelp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.tthelp.InitialDelay = 50
        Me.tthelp.IsBalloon = True
        Me.tthelp.OwnerDraw = True
        Me.tthelp.ReshowDelay = 100
        Me.tthelp.ShowAlways = True
        Me.tthelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tthelp.ToolTipTitle = "Welcome to The Hat!"
        '
        'extdlg
        '
        Me.extdlg.Filter = "Text Files|*.txt|All files|*.*"
        Me.extdlg.Title = "Export List to Text File"
        '
        'bttnshuffle
        '
        Me.bttnshuffle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bttnshuffle.BackColor = System.Drawing.SystemColors.Control
        Me.bttnshuffle.Image = My.Resources.Resources.cards
        Me.bttnshuffle.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bttnshuffle.Location = New System.Drawing.Point(0, 274)
        Me.bttnshuffle.Name = "bttnshuffle"
        Me.bttnshuffle.Size = New System.Drawing.Size(334, 42)
        Me.bttnshuffle.TabIndex = 2
        Me.bttnshuffle.Text = "Shuffle"
        Me.bttnshuffle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bttnshuffle.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 338)
        Me.Controls.Add(Me.status)
        Me.Controls.Add(Me.lvnames)
        Me.Controls.Add(Me.bttnshuffle)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Hat"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnulistpop.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents bttnshuffle As System.Windows.Forms.Button
    Friend WithEvents tsbhat As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbopt As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsblistop As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SaveListAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadSavedListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrshuffle As System.Windows.Forms.Timer
    Friend WithEvents listprintdlg As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents listprintdoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents tsbadd As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddRangeOfNumbersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents status As System.Windows.Forms.StatusBar
    Friend WithEvents Panel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Panel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvnames As System.Windows.Forms.ListView
    Friend WithEvents number As System.Windows.Forms.ColumnHeader
    Friend WithEvents selname As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents mnulistpop As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuclr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrflash As System.Windows.Forms.Timer
    Friend WithEvents tsbhelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuhelpshare As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuhelpsharefb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TwitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinterestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gplusmnuitm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FeedbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnumanagelists As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tthelp As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnulistpopselall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbedit As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnueditnames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReverseLastnamesFirstnamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnunamecopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnulistpopcopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuremname As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuclrlist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuselall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuexport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents extdlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuimport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgshuffle As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckOutTheHatDeluxeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
