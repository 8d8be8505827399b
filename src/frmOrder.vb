' Shows an order-and-license dialog that fills its captions with the app name and price on load,
' and locks the license box once the app is licensed. Three option buttons each route through
' ShowPaymentMethod, which shows one payment panel and unchecks the other two options. Links and
' pictures open payment web pages. OK normalises the typed code and checks it against
' gsLicenseCode; a match is saved and licenses the running app.
Option Strict On
Option Explicit On 
Public Class frmOrder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The normalised text is written back into the box before any comparison, so the user sees
        ' what was checked.
        txtLicense.Text = UCase(Trim(txtLicense.Text))
        If txtLicense.Text = "(Enter License)" Or txtLicense.Text = "(Licensed)" Then
            'nothing
        Else
            ' The comparison is exact, so the upper-casing above only helps if gsLicenseCode is
            ' itself upper-case and untrimmed spaces are absent.
            If txtLicense.Text = gsLicenseCode Then
                MsgBox("Thank you.  " & gsAppName & " is now licensed.")
                ' SaveSetting stores the code in the per-user VB application settings under REGAPP
                ' and REGSECTION; gbLicensed and LoadData then update the running session.
                SaveSetting(REGAPP, REGSECTION, "license", gsLicenseCode)
                gbLicensed = True
                LoadData()
            Else
                MsgBox("Invalid license #.", vbOKOnly, "Message")
                ' Leaving early keeps the dialog open so the user can retype; every other path
                ' reaches Me.Close.
                Exit Sub
            End If

        End If
        Me.Close()
    End Sub

    Private Sub frmOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Order License for " & gsAppName
        lnkURL.Text = "Click to order for $" & giSoftwareCost

        ' When already licensed, the box shows a caption and both it and OK are disabled, so the
        ' dialog becomes informational only.
        If gbLicensed = True Then
            txtLicense.Text = "(Licensed)"
            txtLicense.Enabled = False
            btnOK.Enabled = False
        End If

        ' The picture box is left unchanged when AppIcon32 is Nothing.
        If AppIcon32 Is Nothing = False Then
            PictureBox1.Image = AppIcon32.ToBitmap()
        End If

        lblMailInstruction.Text = "Send a check (or money order) for $" & giSoftwareCost & " payable to: Dormelix Software.  Check our website for a current mailing address." & vbCrLf & vbCrLf & "Include your email address so we can process your order!  Write '" & gsAppName & "' on your check."

        lblPayPalInstruction.Text = "Click on the PayPal link below.  Send $" & giSoftwareCost & " to info@software-vendor.example (mention that you want to order the '" & gsAppName & "' license)." & vbCrLf & vbCrLf & "We will email your license number to you."

        lblCCInstruction.Text = "Click on the link below to go to the secure server.  After your order is received, you will receive your license # and an emailed receipt."

        ' Selecting the existing text lets the first keystroke replace it.
        txtLicense.SelectAll()

    End Sub

    Private Sub lnkURL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkURL.LinkClicked
        LoadCC()
    End Sub

    Private Sub lnkPayPal_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkPayPal.LinkClicked
        LoadPayPal()
    End Sub

    Private Sub optCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCC.CheckedChanged
        If optCC.Checked Then
            ShowPaymentMethod("cc")
        End If
    End Sub

    ''' <summary>
    ''' Hides all three panels, then shows the one named by asType; the PayPal and mail panels are
    ''' moved onto the card panel's position so each appears in the same spot. Unchecking the other
    ''' options raises their CheckedChanged, but those handlers act only when Checked is True, so no
    ''' loop follows. An unknown asType leaves all three hidden.
    ''' </summary>
    Private Sub ShowPaymentMethod(ByVal asType As String)
        grpOnlineCC.Visible = False
        grpOrderPayPal.Visible = False
        grpMail.Visible = False

        Select Case asType
            Case "cc"
                grpOnlineCC.Visible = True
                optPayPal.Checked = False
                optMail.Checked = False
            Case "paypal"
                grpOrderPayPal.Left = grpOnlineCC.Left
                grpOrderPayPal.Top = grpOnlineCC.Top
                grpOrderPayPal.Visible = True
                optCC.Checked = False
                optMail.Checked = False
            Case "mail"
                grpMail.Left = grpOnlineCC.Left
                grpMail.Top = grpOnlineCC.Top
                grpMail.Visible = True
                optCC.Checked = False
                optPayPal.Checked = False
        End Select


    End Sub

    Private Sub optPayPal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPayPal.CheckedChanged
        If optPayPal.Checked Then
            ShowPaymentMethod("paypal")
        End If

    End Sub

    Private Sub optMail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMail.CheckedChanged
        If optMail.Checked Then
            ShowPaymentMethod("mail")
        End If
    End Sub

    Private Sub btnBenefits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBenefits.Click
        MsgBox(gsAppName & " will stop showing messages to license the software and will let you select different files to show." & vbCrLf & "Currently you are only allowed to select the file named '" & gsRestrictToFile & "'.", MsgBoxStyle.OKOnly, "Benefits")
    End Sub

    Private Sub picPayPal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPayPal.Click
        LoadPayPal()
    End Sub

    Private Sub LoadPayPal()
        ' Process.Start with a URL opens it in the default browser; both the PayPal link and its
        ' picture come here.
        System.Diagnostics.Process.Start("http://www.paypal.com")
    End Sub

    Private Sub LoadCC()
        ' Both the card-order link and its picture come here.
        System.Diagnostics.Process.Start("http://www.software-vendor.example")
    End Sub

    Private Sub picCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCC.Click
        LoadCC()
    End Sub
End Class
