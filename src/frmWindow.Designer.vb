Partial Class frmWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents timerShowButtons As System.Windows.Forms.Timer
    Friend WithEvents timerDelay As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOrder As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFiles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPauseResume As System.Windows.Forms.MenuItem
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents mnuNext As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep0 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.MenuItem
    Friend WithEvents mnuManageFiles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSepFiles As System.Windows.Forms.MenuItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWindow))
        Me.timerShowButtons = New System.Windows.Forms.Timer(Me.components)
        Me.timerDelay = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.mnuPauseResume = New System.Windows.Forms.MenuItem()
        Me.mnuSep0 = New System.Windows.Forms.MenuItem()
        Me.mnuNext = New System.Windows.Forms.MenuItem()
        Me.mnuPrevious = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.mnuSettings = New System.Windows.Forms.MenuItem()
        Me.mnuFiles = New System.Windows.Forms.MenuItem()
        Me.mnuManageFiles = New System.Windows.Forms.MenuItem()
        Me.mnuSepFiles = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.mnuOrder = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.lblText = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'timerShowButtons
        '
        Me.timerShowButtons.Interval = 5000
        '
        'timerDelay
        '
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = resources.GetString("NotifyIcon1.Text")
        Me.NotifyIcon1.Visible = CType(resources.GetObject("NotifyIcon1.Visible"), Boolean)
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOrder, Me.mnuFiles, Me.mnuSettings, Me.mnuAbout, Me.MenuItem1, Me.mnuPauseResume, Me.mnuSep0, Me.mnuNext, Me.mnuPrevious, Me.MenuItem2, Me.mnuExit})
        Me.ContextMenu1.RightToLeft = CType(resources.GetObject("ContextMenu1.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'mnuPauseResume
        '
        Me.mnuPauseResume.Enabled = CType(resources.GetObject("mnuPauseResume.Enabled"), Boolean)
        Me.mnuPauseResume.Index = 5
        Me.mnuPauseResume.Shortcut = CType(resources.GetObject("mnuPauseResume.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPauseResume.ShowShortcut = CType(resources.GetObject("mnuPauseResume.ShowShortcut"), Boolean)
        Me.mnuPauseResume.Text = resources.GetString("mnuPauseResume.Text")
        Me.mnuPauseResume.Visible = CType(resources.GetObject("mnuPauseResume.Visible"), Boolean)
        '
        'mnuSep0
        '
        Me.mnuSep0.Enabled = CType(resources.GetObject("mnuSep0.Enabled"), Boolean)
        Me.mnuSep0.Index = 6
        Me.mnuSep0.Shortcut = CType(resources.GetObject("mnuSep0.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSep0.ShowShortcut = CType(resources.GetObject("mnuSep0.ShowShortcut"), Boolean)
        Me.mnuSep0.Text = resources.GetString("mnuSep0.Text")
        Me.mnuSep0.Visible = CType(resources.GetObject("mnuSep0.Visible"), Boolean)
        '
        'mnuNext
        '
        Me.mnuNext.Enabled = CType(resources.GetObject("mnuNext.Enabled"), Boolean)
        Me.mnuNext.Index = 7
        Me.mnuNext.Shortcut = CType(resources.GetObject("mnuNext.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuNext.ShowShortcut = CType(resources.GetObject("mnuNext.ShowShortcut"), Boolean)
        Me.mnuNext.Text = resources.GetString("mnuNext.Text")
        Me.mnuNext.Visible = CType(resources.GetObject("mnuNext.Visible"), Boolean)
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Enabled = CType(resources.GetObject("mnuPrevious.Enabled"), Boolean)
        Me.mnuPrevious.Index = 8
        Me.mnuPrevious.Shortcut = CType(resources.GetObject("mnuPrevious.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuPrevious.ShowShortcut = CType(resources.GetObject("mnuPrevious.ShowShortcut"), Boolean)
        Me.mnuPrevious.Text = resources.GetString("mnuPrevious.Text")
        Me.mnuPrevious.Visible = CType(resources.GetObject("mnuPrevious.Visible"), Boolean)
        '
        'MenuItem1
        '
        Me.MenuItem1.Enabled = CType(resources.GetObject("MenuItem1.Enabled"), Boolean)
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Shortcut = CType(resources.GetObject("MenuItem1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem1.ShowShortcut = CType(resources.GetObject("MenuItem1.ShowShortcut"), Boolean)
        Me.MenuItem1.Text = resources.GetString("MenuItem1.Text")
        Me.MenuItem1.Visible = CType(resources.GetObject("MenuItem1.Visible"), Boolean)
        '
        'mnuSettings
        '
        Me.mnuSettings.Enabled = CType(resources.GetObject("mnuSettings.Enabled"), Boolean)
        Me.mnuSettings.Index = 2
        Me.mnuSettings.Shortcut = CType(resources.GetObject("mnuSettings.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSettings.ShowShortcut = CType(resources.GetObject("mnuSettings.ShowShortcut"), Boolean)
        Me.mnuSettings.Text = resources.GetString("mnuSettings.Text")
        Me.mnuSettings.Visible = CType(resources.GetObject("mnuSettings.Visible"), Boolean)
        '
        'mnuFiles
        '
        Me.mnuFiles.Enabled = CType(resources.GetObject("mnuFiles.Enabled"), Boolean)
        Me.mnuFiles.Index = 1
        Me.mnuFiles.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuManageFiles, Me.mnuSepFiles})
        Me.mnuFiles.Shortcut = CType(resources.GetObject("mnuFiles.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuFiles.ShowShortcut = CType(resources.GetObject("mnuFiles.ShowShortcut"), Boolean)
        Me.mnuFiles.Text = resources.GetString("mnuFiles.Text")
        Me.mnuFiles.Visible = CType(resources.GetObject("mnuFiles.Visible"), Boolean)
        '
        'mnuManageFiles
        '
        Me.mnuManageFiles.Enabled = CType(resources.GetObject("mnuManageFiles.Enabled"), Boolean)
        Me.mnuManageFiles.Index = 0
        Me.mnuManageFiles.Shortcut = CType(resources.GetObject("mnuManageFiles.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuManageFiles.ShowShortcut = CType(resources.GetObject("mnuManageFiles.ShowShortcut"), Boolean)
        Me.mnuManageFiles.Text = resources.GetString("mnuManageFiles.Text")
        Me.mnuManageFiles.Visible = CType(resources.GetObject("mnuManageFiles.Visible"), Boolean)
        '
        'mnuSepFiles
        '
        Me.mnuSepFiles.Enabled = CType(resources.GetObject("mnuSepFiles.Enabled"), Boolean)
        Me.mnuSepFiles.Index = 1
        Me.mnuSepFiles.Shortcut = CType(resources.GetObject("mnuSepFiles.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuSepFiles.ShowShortcut = CType(resources.GetObject("mnuSepFiles.ShowShortcut"), Boolean)
        Me.mnuSepFiles.Text = resources.GetString("mnuSepFiles.Text")
        Me.mnuSepFiles.Visible = CType(resources.GetObject("mnuSepFiles.Visible"), Boolean)
        '
        'mnuAbout
        '
        Me.mnuAbout.Enabled = CType(resources.GetObject("mnuAbout.Enabled"), Boolean)
        Me.mnuAbout.Index = 3
        Me.mnuAbout.Shortcut = CType(resources.GetObject("mnuAbout.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuAbout.ShowShortcut = CType(resources.GetObject("mnuAbout.ShowShortcut"), Boolean)
        Me.mnuAbout.Text = resources.GetString("mnuAbout.Text")
        Me.mnuAbout.Visible = CType(resources.GetObject("mnuAbout.Visible"), Boolean)
        '
        'mnuOrder
        '
        Me.mnuOrder.Enabled = CType(resources.GetObject("mnuOrder.Enabled"), Boolean)
        Me.mnuOrder.Index = 0
        Me.mnuOrder.Shortcut = CType(resources.GetObject("mnuOrder.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuOrder.ShowShortcut = CType(resources.GetObject("mnuOrder.ShowShortcut"), Boolean)
        Me.mnuOrder.Text = resources.GetString("mnuOrder.Text")
        Me.mnuOrder.Visible = CType(resources.GetObject("mnuOrder.Visible"), Boolean)
        '
        'MenuItem2
        '
        Me.MenuItem2.Enabled = CType(resources.GetObject("MenuItem2.Enabled"), Boolean)
        Me.MenuItem2.Index = 9
        Me.MenuItem2.Shortcut = CType(resources.GetObject("MenuItem2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem2.ShowShortcut = CType(resources.GetObject("MenuItem2.ShowShortcut"), Boolean)
        Me.MenuItem2.Text = resources.GetString("MenuItem2.Text")
        Me.MenuItem2.Visible = CType(resources.GetObject("MenuItem2.Visible"), Boolean)
        '
        'mnuExit
        '
        Me.mnuExit.Enabled = CType(resources.GetObject("mnuExit.Enabled"), Boolean)
        Me.mnuExit.Index = 10
        Me.mnuExit.Shortcut = CType(resources.GetObject("mnuExit.Shortcut"), System.Windows.Forms.Shortcut)
        Me.mnuExit.ShowShortcut = CType(resources.GetObject("mnuExit.ShowShortcut"), Boolean)
        Me.mnuExit.Text = resources.GetString("mnuExit.Text")
        Me.mnuExit.Visible = CType(resources.GetObject("mnuExit.Visible"), Boolean)
        '
        'lblText
        '
        Me.lblText.AccessibleDescription = resources.GetString("lblText.AccessibleDescription")
        Me.lblText.AccessibleName = resources.GetString("lblText.AccessibleName")
        Me.lblText.Anchor = CType(resources.GetObject("lblText.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.lblText.AutoSize = CType(resources.GetObject("lblText.AutoSize"), Boolean)
        Me.lblText.BackColor = System.Drawing.SystemColors.Control
        Me.lblText.Dock = CType(resources.GetObject("lblText.Dock"), System.Windows.Forms.DockStyle)
        Me.lblText.Enabled = CType(resources.GetObject("lblText.Enabled"), Boolean)
        Me.lblText.Font = CType(resources.GetObject("lblText.Font"), System.Drawing.Font)
        Me.lblText.Image = CType(resources.GetObject("lblText.Image"), System.Drawing.Image)
        Me.lblText.ImageAlign = CType(resources.GetObject("lblText.ImageAlign"), System.Drawing.ContentAlignment)
        Me.lblText.ImageIndex = CType(resources.GetObject("lblText.ImageIndex"), Integer)
        Me.lblText.ImeMode = CType(resources.GetObject("lblText.ImeMode"), System.Windows.Forms.ImeMode)
        Me.lblText.Location = CType(resources.GetObject("lblText.Location"), System.Drawing.Point)
        Me.lblText.Name = "lblText"
        Me.lblText.RightToLeft = CType(resources.GetObject("lblText.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.lblText.Size = CType(resources.GetObject("lblText.Size"), System.Drawing.Size)
        Me.lblText.TabIndex = CType(resources.GetObject("lblText.TabIndex"), Integer)
        Me.lblText.Text = resources.GetString("lblText.Text")
        Me.lblText.TextAlign = CType(resources.GetObject("lblText.TextAlign"), System.Drawing.ContentAlignment)
        Me.lblText.Visible = CType(resources.GetObject("lblText.Visible"), Boolean)
        '
        'frmWindow
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScaleBaseSize = CType(resources.GetObject("$this.AutoScaleBaseSize"), System.Drawing.Size)
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = CType(resources.GetObject("$this.ClientSize"), System.Drawing.Size)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.lblText)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KeyPreview = True
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.MaximizeBox = False
        Me.MaximumSize = CType(resources.GetObject("$this.MaximumSize"), System.Drawing.Size)
        Me.MinimizeBox = False
        Me.MinimumSize = CType(resources.GetObject("$this.MinimumSize"), System.Drawing.Size)
        Me.Name = "frmWindow"
        Me.Opacity = 0.75R
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ShowInTaskbar = False
        Me.StartPosition = CType(resources.GetObject("$this.StartPosition"), System.Windows.Forms.FormStartPosition)
        Me.Text = resources.GetString("$this.Text")
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
