''' <summary>
''' Drive the main window's About, Order and Settings menu items through Answering, which hands each
''' dialog or message box that opens to the next answer in turn and collects a message or title from
''' each. Every test starts with FreshStart, so settings come from a cleared store. The Settings
''' helper opens the dialog, lets a lambda change its controls, then presses a named button. The
''' tests then check the window, the saved settings and the boot Run value.
''' </summary>
<Collection("Program")>
Public Class DialogTests

    <Fact>
    Public Sub AboutShowsNameVersionAndIcon()
        FreshStart()
        Dim text As String = Nothing, image As Image = Nothing
        Using w As New frmWindow
            w.Show()
            ' The single answer reads the label and the picture before Button1 closes the dialog,
            ' and said holds only its title.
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
    Public Sub OrderShowsPricePaymentGroupsBenefitsAndRefusesAWrongCode()
        FreshStart()
        Dim shown As New List(Of String), openAfterWrongCode As Boolean
        Using w As New frmWindow
            w.Show()
            Dim said = Answering(Sub() w.mnuOrder.PerformClick(),
                                 Sub(f)
                                     Dim order = CType(f, frmOrder)
                                     shown.Add(order.lnkURL.Text)
                                     ' Each payment option is checked in turn, recording which
                                     ' groups are visible after each: PayPal, Mail, then online
                                     ' card.
                                     For Each choice In {order.optPayPal, order.optMail, order.optCC}
                                         choice.Checked = True
                                         shown.Add(String.Join(",", From g In {order.grpOnlineCC, order.grpOrderPayPal, order.grpMail} Where g.Visible Select g.Name))
                                     Next
                                     ' Benefits and the wrong code each open a message box. The
                                     ' two Press("OK") answers after the dialog's own answer close
                                     ' them, which puts their texts in said(1) and said(2).
                                     order.btnBenefits.PerformClick()
                                     order.txtLicense.Text = " wrong "
                                     order.btnOK.PerformClick()
                                     ' This is read before Cancel, because a wrong code must leave
                                     ' the dialog open.
                                     openAfterWrongCode = order.Visible
                                     order.btnCancel.PerformClick()
                                 End Sub, Press("OK"), Press("OK"))
            Assert.Equal("Order License for Scrabble Coach", said(0))
            Assert.StartsWith("Scrabble Coach will stop showing messages", said(1))
            Assert.Equal("Invalid license #.", said(2))
        End Using
        Assert.Equal({"Click to order for $" & giSoftwareCost, "grpOrderPayPal", "grpMail", "grpOnlineCC"}, shown)
        Assert.True(openAfterWrongCode)
        Assert.False(gbLicensed)
        Assert.Equal("", GetSetting(REGAPP, REGSECTION, "license", ""))
    End Sub

    ' Opens Settings from the window's menu, lets change set the dialog, then presses button.
    Private Sub Settings(ByVal w As frmWindow, ByVal change As Action(Of frmSettings), ByVal button As String)
        ' change runs before the press, so the button acts on the altered controls.
        Answering(Sub() w.mnuSettings.PerformClick(),
                  Sub(f)
                      change(CType(f, frmSettings))
                      Press(button)(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SettingsOkSavesAndTheWindowTakesThemWhileCancelKeepsThem()
        FreshStart()
        Using w As New frmWindow
            w.Show()
            Settings(w, Sub(f)
                            f.numTime.Value = 7
                            f.cboOrder.SelectedItem = "Random"
                            f.cboPos.SelectedItem = "Upper-left"
                            f.chkTransp.Checked = True
                            f.chkStartup.Checked = False
                        End Sub, "OK")
            ' Seven seconds become a 7000 ms interval, and Upper-left puts the window at top 0,
            ' left 0.
            Assert.Equal({7000, 0, 0}, {w.timerDelay.Interval, w.Top, w.Left})
            ' Transparency is checked as opacity 0.65, to two decimal places.
            Assert.Equal(0.65, w.Opacity, 2)
            Assert.Equal({"7", "Random", "Upper-left", "Y"}, From key In {"seconds", "order", "screenposition", "transparent"} Select GetSetting(REGAPP, REGSECTION, key))

            ' Cancel must leave both the timer and the stored seconds at the values OK saved.
            Settings(w, Sub(f) f.numTime.Value = 9, "Cancel")
            Assert.Equal(7000, w.timerDelay.Interval)
            Assert.Equal("7", GetSetting(REGAPP, REGSECTION, "seconds"))
        End Using
    End Sub

    <Fact>
    Public Sub LoadOnBootWritesThenRemovesTheRunValue()
        FreshStart()
        Const Run = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        ' The Run key is created first, so OpenSubKey in bootValue returns a key even before the
        ' program writes to it.
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey(Run).Close()
        Dim bootValue = Function() Microsoft.Win32.Registry.LocalMachine.OpenSubKey(Run).GetValue("DormelixScrabbleCoach")
        Using w As New frmWindow
            w.Show()
            Settings(w, Sub(f) f.chkStartup.Checked = True, "OK")
            ' Backslashes become slashes before comparing, so the quoted executable path in Folder
            ' matches on a host whose paths use slashes.
            Assert.Equal("""" & Path.Combine(Folder, "ScrabbleCoach.exe") & """", Replace(bootValue(), "\", "/"))
            Settings(w, Sub(f) f.chkStartup.Checked = False, "OK")
            ' Unchecking must delete the value, not blank it.
            Assert.Null(bootValue())
        End Using
    End Sub

End Class
