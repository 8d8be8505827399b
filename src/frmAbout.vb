Option Strict On
Option Explicit On 
Public Class frmAbout

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Closing the form ends the dialog.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "About " & gsAppName

        Label1.Text = gsAppName & ", version " & gsVersion & vbCrLf & _
                    "Copyright " & Chr(169) & " 2005, Dormelix Software. All Rights Reserved."

        ' PictureBox.Image takes an Image, so the icon is converted to a bitmap.
        PictureBox1.Image = AppIcon32.ToBitmap
    End Sub

    ''' <summary>
    ''' Process.Start passes the address to the shell, which opens it in the default handler instead
    ''' of inside this form.
    ''' </summary>
    Private Sub lnkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        System.Diagnostics.Process.Start("http://www.pelvetro.com")
    End Sub
End Class
