<Collection("Program")>
Public Class DialogTests

    <Fact>
    Public Sub AboutShowsNameVersionAndIcon()
        FreshStart()
        Dim text As String = Nothing, image As Image = Nothing
        Using w As New frmWindow
            w.Show()
            Dim said = Answering(Sub() w.mnuAbout.PerformClick(),
                                 Sub(f)
                                     Dim about = CType(f, frmAbout)
                                     text = about.Label1.Text
                                     image = about.PictureBox1.Image
                                     about.Button1.PerformClick()
                                 End Sub)
            Assert.Equal({"About Scrabble Coach"}, said)
        End Using
        Assert.StartsWith("Scrabble Coach, version 1.0.1" & vbCrLf & "Copyright", text)
        Assert.NotNull(image)
    End Sub

    <Fact>
    Public Sub OrderShowsPricePaymentGroupsAndRefusesAWrongCode()
        FreshStart()
        Dim shown As New List(Of String), openAfterWrongCode As Boolean
        Using w As New frmWindow
            w.Show()
            Dim said = Answering(Sub() w.mnuOrder.PerformClick(),
                                 Sub(f)
                                     Dim order = CType(f, frmOrder)
                                     shown.Add(order.lnkURL.Text)
                                     For Each choice In {order.optPayPal, order.optMail, order.optCC}
                                         choice.Checked = True
                                         shown.Add(String.Join(",", From g In {order.grpOnlineCC, order.grpOrderPayPal, order.grpMail} Where g.Visible Select g.Name))
                                     Next
                                     order.txtLicense.Text = " wrong "
                                     order.btnOK.PerformClick()
                                     openAfterWrongCode = order.Visible
                                     order.btnCancel.PerformClick()
                                 End Sub, Press("OK"))
            Assert.Equal({"Order License for Scrabble Coach", "Invalid license #."}, said)
        End Using
        Assert.Equal({"Click to order for $" & giSoftwareCost, "grpOrderPayPal", "grpMail", "grpOnlineCC"}, shown)
        Assert.True(openAfterWrongCode)
        Assert.False(gbLicensed)
        Assert.Equal("", GetSetting(REGAPP, REGSECTION, "license", ""))
    End Sub

End Class
