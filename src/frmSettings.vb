' Shows the program's options in a dialog, filling its controls from global setting values on load
' and writing them back when OK is pressed. Load calls GetAllSettings, then maps the stored
' strings to combo indexes, check states and the font and color dialogs. The Font and Background
' buttons only open those dialogs, so the chosen values stay on the dialog components until OK
' reads them. OK saves each value with SaveSetting, adds or removes a Run entry under the
' machine-wide registry key, calls GetAllSettings again and closes, while Cancel closes without
' saving.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32

Public Class frmSettings

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As Font
        Dim fs As FontStyle

        Me.Text = gsAppName & " Settings"

        Call GetAllSettings()
        ' Stored seconds outside 1 to 120 are ignored, and the control keeps its own value.
        If giSeconds > 0 And giSeconds <= 120 Then
            numTime.Value = giSeconds
        End If
        ' Each stored text selects the combo position that holds it, so "Linear" gives index 1; a
        ' text with no matching case leaves the selection unchanged.
        Select Case gsOrder
            Case "Random"
                cboOrder.SelectedIndex = 0
            Case "Linear"
                cboOrder.SelectedIndex = 1
        End Select
        ' Same mapping for position, so "Lower-right" gives index 4.
        Select Case gsPos
            Case "Manual"
                cboPos.SelectedIndex = 0
            Case "Upper-left"
                cboPos.SelectedIndex = 1
            Case "Upper-right"
                cboPos.SelectedIndex = 2
            Case "Lower-left"
                cboPos.SelectedIndex = 3
            Case "Lower-right"
                cboPos.SelectedIndex = 4
        End Select
        ' Flags are stored as text, and only "Y" counts as set.
        chkTransp.Checked = (gsTransparent = "Y")
        chkStartup.Checked = (gsAutoStart = "Y")


        ' Colors are stored as signed ARGB integers, so FromArgb rebuilds exactly the color that
        ' ToArgb saved in OK.
        FontDialog1.Color = Color.FromArgb(giFontColor)
        Dim ff As New FontFamily(gsFontFamily)
        ' FontStyle is a set of flags, so adding each one once combines them; bold plus underline
        ' gives both.
        fs = FontStyle.Regular

        If gsFontBold = "Y" Then
            fs = fs + FontStyle.Bold
        End If
        If gsFontItalic = "Y" Then
            fs = fs + FontStyle.Italic
        End If
        If gsFontStrikeout = "Y" Then
            fs = fs + FontStyle.Strikeout
        End If
        If gsFontUnderline = "Y" Then
            fs = fs + FontStyle.Underline
        End If

        f = New Font(ff, giFontSize, fs, GraphicsUnit.Point)
        FontDialog1.Font = f

        ColorDialog1.Color = Color.FromArgb(giBackgroundColor)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Each value goes to the Visual Basic per-user settings store under REGAPP and REGSECTION.
        ' The combos save the selected item's text, which Load matches back to an index, so item
        ' texts and Load's cases must agree, and each combo needs a selection here.
        SaveSetting(REGAPP, REGSECTION, "seconds", numTime.Value)
        SaveSetting(REGAPP, REGSECTION, "order", cboOrder.Items(cboOrder.SelectedIndex))
        SaveSetting(REGAPP, REGSECTION, "screenposition", cboPos.Items(cboPos.SelectedIndex))
        SaveSetting(REGAPP, REGSECTION, "transparent", IIf(chkTransp.Checked, "Y", "N"))
        SaveSetting(REGAPP, REGSECTION, "autostart", IIf(chkStartup.Checked, "Y", "N"))
        SaveSetting(REGAPP, REGSECTION, "fontcolor", FontDialog1.Color.ToArgb.ToString)
        SaveSetting(REGAPP, REGSECTION, "fontbold", IIf(FontDialog1.Font.Bold = True, "Y", "N"))
        SaveSetting(REGAPP, REGSECTION, "fontitalic", IIf(FontDialog1.Font.Italic = True, "Y", "N"))
        SaveSetting(REGAPP, REGSECTION, "fontstrikeout", IIf(FontDialog1.Font.Strikeout = True, "Y", "N"))
        SaveSetting(REGAPP, REGSECTION, "fontunderline", IIf(FontDialog1.Font.Underline = True, "Y", "N"))
        SaveSetting(REGAPP, REGSECTION, "fontfamily", FontDialog1.Font.FontFamily.Name)
        SaveSetting(REGAPP, REGSECTION, "fontsize", FontDialog1.Font.Size)
        SaveSetting(REGAPP, REGSECTION, "backgroundcolor", ColorDialog1.Color.ToArgb.ToString)

        Dim OurKey As RegistryKey = Nothing

        ' Writing under LocalMachine can raise an exception, for example without rights to the
        ' key. The Catch reports only when startup is being enabled, so a failed removal passes
        ' silently.
        Try
            OurKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            If chkStartup.Checked = True Then
                ' The value name joins "Dormelix" with REGAPP, and the exe path is quoted so that
                ' a path containing spaces still starts.
                OurKey.SetValue("Dormelix" & REGAPP, """" & Application.StartupPath & "\" & REGAPP & ".exe" & """")
            Else
                OurKey.DeleteValue("Dormelix" & REGAPP)
            End If
        Catch
            If chkStartup.Checked Then
                MsgBox("Unable to save startup option.", , "Error")
            End If
        Finally
            ' The key is closed whether or not the value could be written or removed.
            If Not OurKey Is Nothing Then OurKey.Close()
        End Try

        ' This is the same call Load makes before reading the globals, run again now that the new
        ' values are stored.
        Call GetAllSettings()

        Me.Close()
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New frmAbout
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clicking the label toggles its check box, so the label behaves as part of that control.
    ''' </summary>
    Private Sub lblTransp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTransp.Click
        chkTransp.Checked = Not chkTransp.Checked
    End Sub

    Private Sub lblStartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStartup.Click
        chkStartup.Checked = Not chkStartup.Checked
    End Sub

    ''' <summary>
    ''' Color and effects are shown so the dialog can edit every font value OK saves: color, bold,
    ''' italic, strikeout, underline, family and size.
    ''' </summary>
    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        FontDialog1.ShowColor = True
        FontDialog1.ShowApply = False
        FontDialog1.ShowEffects = True
        FontDialog1.ShowHelp = False
        FontDialog1.ScriptsOnly = False
        FontDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' The picked color stays on ColorDialog1 until OK saves it.
    ''' </summary>
    Private Sub btnBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackground.Click
        ColorDialog1.ShowDialog()
    End Sub

End Class
