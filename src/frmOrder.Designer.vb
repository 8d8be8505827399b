Option Strict On
Option Explicit On 
Partial Class frmOrder
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblEnterLicense As System.Windows.Forms.Label
    Friend WithEvents txtLicense As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnBenefits As System.Windows.Forms.Button
    Friend WithEvents optMail As System.Windows.Forms.RadioButton
    Friend WithEvents optPayPal As System.Windows.Forms.RadioButton
    Friend WithEvents optCC As System.Windows.Forms.RadioButton
    Friend WithEvents grpOrderPayPal As System.Windows.Forms.GroupBox
    Friend WithEvents lblPayPalInstruction As System.Windows.Forms.Label
    Friend WithEvents lnkPayPal As System.Windows.Forms.LinkLabel
    Friend WithEvents picPayPal As System.Windows.Forms.PictureBox
    Friend WithEvents grpOnlineCC As System.Windows.Forms.GroupBox
    Friend WithEvents picCC As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCCInstruction As System.Windows.Forms.Label
    Friend WithEvents lnkURL As System.Windows.Forms.LinkLabel
    Friend WithEvents grpMail As System.Windows.Forms.GroupBox
    Friend WithEvents lblMailInstruction As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrder))
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblEnterLicense = New System.Windows.Forms.Label
        Me.txtLicense = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnBenefits = New System.Windows.Forms.Button
        Me.optMail = New System.Windows.Forms.RadioButton
        Me.optPayPal = New System.Windows.Forms.RadioButton
        Me.optCC = New System.Windows.Forms.RadioButton
        Me.grpOrderPayPal = New System.Windows.Forms.GroupBox
        Me.lblPayPalInstruction = New System.Windows.Forms.Label
        Me.lnkPayPal = New System.Windows.Forms.LinkLabel
        Me.picPayPal = New System.Windows.Forms.PictureBox
        Me.grpOnlineCC = New System.Windows.Forms.GroupBox
        Me.picCC = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCCInstruction = New System.Windows.Forms.Label
        Me.lnkURL = New System.Windows.Forms.LinkLabel
        Me.grpMail = New System.Windows.Forms.GroupBox
        Me.lblMailInstruction = New System.Windows.Forms.Label
        Me.grpOrderPayPal.SuspendLayout()
        Me.grpOnlineCC.SuspendLayout()
        Me.grpMail.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(190, 260)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(56, 20)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'lblEnterLicense
        '
        Me.lblEnterLicense.Location = New System.Drawing.Point(16, 263)
        Me.lblEnterLicense.Name = "lblEnterLicense"
        Me.lblEnterLicense.Size = New System.Drawing.Size(64, 23)
        Me.lblEnterLicense.TabIndex = 1
        Me.lblEnterLicense.Text = "License #:"
        '
        'txtLicense
        '
        Me.txtLicense.Location = New System.Drawing.Point(80, 260)
        Me.txtLicense.Name = "txtLicense"
        Me.txtLicense.TabIndex = 0
        Me.txtLicense.Text = "(Enter License)"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(254, 260)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 20)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 25
        Me.PictureBox1.TabStop = False
        '
        'btnBenefits
        '
        Me.btnBenefits.Location = New System.Drawing.Point(96, 17)
        Me.btnBenefits.Name = "btnBenefits"
        Me.btnBenefits.Size = New System.Drawing.Size(136, 23)
        Me.btnBenefits.TabIndex = 24
        Me.btnBenefits.Text = "Licensed User Benefits"
        '
        'optMail
        '
        Me.optMail.Location = New System.Drawing.Point(231, 56)
        Me.optMail.Name = "optMail"
        Me.optMail.Size = New System.Drawing.Size(48, 24)
        Me.optMail.TabIndex = 23
        Me.optMail.Text = "Mail"
        '
        'optPayPal
        '
        Me.optPayPal.Location = New System.Drawing.Point(143, 56)
        Me.optPayPal.Name = "optPayPal"
        Me.optPayPal.Size = New System.Drawing.Size(64, 24)
        Me.optPayPal.TabIndex = 22
        Me.optPayPal.Text = "PayPal"
        '
        'optCC
        '
        Me.optCC.Checked = True
        Me.optCC.Location = New System.Drawing.Point(47, 56)
        Me.optCC.Name = "optCC"
        Me.optCC.Size = New System.Drawing.Size(80, 24)
        Me.optCC.TabIndex = 21
        Me.optCC.TabStop = True
        Me.optCC.Text = "Credit card"
        '
        'grpOrderPayPal
        '
        Me.grpOrderPayPal.Controls.Add(Me.lblPayPalInstruction)
        Me.grpOrderPayPal.Controls.Add(Me.lnkPayPal)
        Me.grpOrderPayPal.Controls.Add(Me.picPayPal)
        Me.grpOrderPayPal.Location = New System.Drawing.Point(357, 197)
        Me.grpOrderPayPal.Name = "grpOrderPayPal"
        Me.grpOrderPayPal.Size = New System.Drawing.Size(296, 168)
        Me.grpOrderPayPal.TabIndex = 19
        Me.grpOrderPayPal.TabStop = False
        Me.grpOrderPayPal.Visible = False
        '
        'lblPayPalInstruction
        '
        Me.lblPayPalInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayPalInstruction.Location = New System.Drawing.Point(8, 16)
        Me.lblPayPalInstruction.Name = "lblPayPalInstruction"
        Me.lblPayPalInstruction.Size = New System.Drawing.Size(276, 112)
        Me.lblPayPalInstruction.TabIndex = 5
        '
        'lnkPayPal
        '
        Me.lnkPayPal.Location = New System.Drawing.Point(8, 144)
        Me.lnkPayPal.Name = "lnkPayPal"
        Me.lnkPayPal.Size = New System.Drawing.Size(100, 16)
        Me.lnkPayPal.TabIndex = 4
        Me.lnkPayPal.TabStop = True
        Me.lnkPayPal.Text = "www.paypal.com"
        '
        'picPayPal
        '
        Me.picPayPal.Image = CType(resources.GetObject("picPayPal.Image"), System.Drawing.Image)
        Me.picPayPal.Location = New System.Drawing.Point(208, 136)
        Me.picPayPal.Name = "picPayPal"
        Me.picPayPal.Size = New System.Drawing.Size(80, 20)
        Me.picPayPal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPayPal.TabIndex = 17
        Me.picPayPal.TabStop = False
        '
        'grpOnlineCC
        '
        Me.grpOnlineCC.Controls.Add(Me.picCC)
        Me.grpOnlineCC.Controls.Add(Me.Label2)
        Me.grpOnlineCC.Controls.Add(Me.Label1)
        Me.grpOnlineCC.Controls.Add(Me.lblCCInstruction)
        Me.grpOnlineCC.Controls.Add(Me.lnkURL)
        Me.grpOnlineCC.Location = New System.Drawing.Point(16, 80)
        Me.grpOnlineCC.Name = "grpOnlineCC"
        Me.grpOnlineCC.Size = New System.Drawing.Size(296, 168)
        Me.grpOnlineCC.TabIndex = 18
        Me.grpOnlineCC.TabStop = False
        '
        'picCC
        '
        Me.picCC.Image = CType(resources.GetObject("picCC.Image"), System.Drawing.Image)
        Me.picCC.Location = New System.Drawing.Point(136, 97)
        Me.picCC.Name = "picCC"
        Me.picCC.Size = New System.Drawing.Size(150, 26)
        Me.picCC.TabIndex = 16
        Me.picCC.TabStop = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(10, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "No questions asked"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(14, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "30 day money back guarantee"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCCInstruction
        '
        Me.lblCCInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCInstruction.Location = New System.Drawing.Point(8, 16)
        Me.lblCCInstruction.Name = "lblCCInstruction"
        Me.lblCCInstruction.Size = New System.Drawing.Size(276, 80)
        Me.lblCCInstruction.TabIndex = 6
        '
        'lnkURL
        '
        Me.lnkURL.Location = New System.Drawing.Point(8, 104)
        Me.lnkURL.Name = "lnkURL"
        Me.lnkURL.Size = New System.Drawing.Size(136, 16)
        Me.lnkURL.TabIndex = 3
        Me.lnkURL.TabStop = True
        Me.lnkURL.Text = "Click here to order online"
        '
        'grpMail
        '
        Me.grpMail.Controls.Add(Me.lblMailInstruction)
        Me.grpMail.Location = New System.Drawing.Point(357, 29)
        Me.grpMail.Name = "grpMail"
        Me.grpMail.Size = New System.Drawing.Size(296, 168)
        Me.grpMail.TabIndex = 17
        Me.grpMail.TabStop = False
        Me.grpMail.Visible = False
        '
        'lblMailInstruction
        '
        Me.lblMailInstruction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMailInstruction.Location = New System.Drawing.Point(8, 16)
        Me.lblMailInstruction.Name = "lblMailInstruction"
        Me.lblMailInstruction.Size = New System.Drawing.Size(276, 136)
        Me.lblMailInstruction.TabIndex = 0
        Me.lblMailInstruction.Text = "Send a check (or money order) payable to: RS"
        '
        'frmOrder
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(322, 290)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnBenefits)
        Me.Controls.Add(Me.optMail)
        Me.Controls.Add(Me.optPayPal)
        Me.Controls.Add(Me.optCC)
        Me.Controls.Add(Me.grpOrderPayPal)
        Me.Controls.Add(Me.grpOnlineCC)
        Me.Controls.Add(Me.grpMail)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtLicense)
        Me.Controls.Add(Me.lblEnterLicense)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmOrder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Order License"
        Me.TopMost = True
        Me.grpOrderPayPal.ResumeLayout(False)
        Me.grpOnlineCC.ResumeLayout(False)
        Me.grpMail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
