Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDisplayTime As System.Windows.Forms.Label
    Friend WithEvents lblOrder As System.Windows.Forms.Label
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents cboOrder As System.Windows.Forms.ComboBox
    Friend WithEvents cboPos As System.Windows.Forms.ComboBox
    Friend WithEvents chkTransp As System.Windows.Forms.CheckBox
    Friend WithEvents lblSec As System.Windows.Forms.Label
    Friend WithEvents lblTransp As System.Windows.Forms.Label
    Friend WithEvents numTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStartup As System.Windows.Forms.Label
    Friend WithEvents chkStartup As System.Windows.Forms.CheckBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btnBackground As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblDisplayTime = New System.Windows.Forms.Label()
        Me.lblOrder = New System.Windows.Forms.Label()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.cboOrder = New System.Windows.Forms.ComboBox()
        Me.cboPos = New System.Windows.Forms.ComboBox()
        Me.numTime = New System.Windows.Forms.NumericUpDown()
        Me.chkTransp = New System.Windows.Forms.CheckBox()
        Me.lblSec = New System.Windows.Forms.Label()
        Me.lblTransp = New System.Windows.Forms.Label()
        Me.lblStartup = New System.Windows.Forms.Label()
        Me.chkStartup = New System.Windows.Forms.CheckBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.btnFont = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.btnBackground = New System.Windows.Forms.Button()
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(80, 189)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 22)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(152, 189)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 22)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'lblDisplayTime
        '
        Me.lblDisplayTime.Location = New System.Drawing.Point(8, 11)
        Me.lblDisplayTime.Name = "lblDisplayTime"
        Me.lblDisplayTime.Size = New System.Drawing.Size(72, 23)
        Me.lblDisplayTime.TabIndex = 3
        Me.lblDisplayTime.Text = "Display Time"
        '
        'lblOrder
        '
        Me.lblOrder.Location = New System.Drawing.Point(8, 43)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(80, 23)
        Me.lblOrder.TabIndex = 4
        Me.lblOrder.Text = "Display Order"
        '
        'lblPos
        '
        Me.lblPos.Location = New System.Drawing.Point(8, 75)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.Size = New System.Drawing.Size(88, 23)
        Me.lblPos.TabIndex = 5
        Me.lblPos.Text = "Screen Position"
        '
        'cboOrder
        '
        Me.cboOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder.Items.AddRange(New Object() {"Random", "Linear"})
        Me.cboOrder.Location = New System.Drawing.Point(96, 40)
        Me.cboOrder.Name = "cboOrder"
        Me.cboOrder.Size = New System.Drawing.Size(121, 21)
        Me.cboOrder.TabIndex = 1
        '
        'cboPos
        '
        Me.cboPos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPos.Items.AddRange(New Object() {"Manual", "Upper-left", "Upper-right", "Lower-left", "Lower-right"})
        Me.cboPos.Location = New System.Drawing.Point(96, 72)
        Me.cboPos.Name = "cboPos"
        Me.cboPos.Size = New System.Drawing.Size(121, 21)
        Me.cboPos.TabIndex = 2
        '
        'numTime
        '
        Me.numTime.Location = New System.Drawing.Point(96, 8)
        Me.numTime.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.numTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTime.Name = "numTime"
        Me.numTime.Size = New System.Drawing.Size(48, 20)
        Me.numTime.TabIndex = 0
        Me.numTime.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'chkTransp
        '
        Me.chkTransp.Location = New System.Drawing.Point(96, 104)
        Me.chkTransp.Name = "chkTransp"
        Me.chkTransp.Size = New System.Drawing.Size(32, 24)
        Me.chkTransp.TabIndex = 3
        '
        'lblSec
        '
        Me.lblSec.Location = New System.Drawing.Point(147, 10)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(48, 23)
        Me.lblSec.TabIndex = 23
        Me.lblSec.Text = "seconds"
        '
        'lblTransp
        '
        Me.lblTransp.Location = New System.Drawing.Point(8, 107)
        Me.lblTransp.Name = "lblTransp"
        Me.lblTransp.Size = New System.Drawing.Size(88, 23)
        Me.lblTransp.TabIndex = 24
        Me.lblTransp.Text = "Transparent"
        '
        'lblStartup
        '
        Me.lblStartup.Location = New System.Drawing.Point(8, 139)
        Me.lblStartup.Name = "lblStartup"
        Me.lblStartup.Size = New System.Drawing.Size(88, 23)
        Me.lblStartup.TabIndex = 25
        Me.lblStartup.Text = "Load on Boot"
        '
        'chkStartup
        '
        Me.chkStartup.Location = New System.Drawing.Point(96, 136)
        Me.chkStartup.Name = "chkStartup"
        Me.chkStartup.Size = New System.Drawing.Size(32, 24)
        Me.chkStartup.TabIndex = 4
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(160, 107)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(56, 20)
        Me.btnFont.TabIndex = 6
        Me.btnFont.Text = "Font..."
        '
        'btnBackground
        '
        Me.btnBackground.Location = New System.Drawing.Point(128, 137)
        Me.btnBackground.Name = "btnBackground"
        Me.btnBackground.Size = New System.Drawing.Size(88, 20)
        Me.btnBackground.TabIndex = 7
        Me.btnBackground.Text = "Background..."
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(226, 218)
        Me.Controls.Add(Me.btnBackground)
        Me.Controls.Add(Me.lblStartup)
        Me.Controls.Add(Me.lblTransp)
        Me.Controls.Add(Me.lblSec)
        Me.Controls.Add(Me.chkTransp)
        Me.Controls.Add(Me.numTime)
        Me.Controls.Add(Me.cboPos)
        Me.Controls.Add(Me.cboOrder)
        Me.Controls.Add(Me.lblPos)
        Me.Controls.Add(Me.lblOrder)
        Me.Controls.Add(Me.lblDisplayTime)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkStartup)
        Me.Controls.Add(Me.btnFont)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Memory Mate Settings"
        Me.TopMost = True
        CType(Me.numTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
