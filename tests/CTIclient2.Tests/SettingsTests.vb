' The settings window and its round trip through GETCONFIG and SETCONFIG.
Public Class SettingsTests

    <Fact>
    Public Sub GetConfigFillsTheControlsMovesAndColoursTheWindows()
        Ui(Sub()
               ' The message is the user id 4711 followed by fields in a fixed order: a choice
               ' selecting RadioButton6, the TextBox1 text, a choice selecting RadioButton2, the
               ' ComboBox1 hot key, two flags, two ARGB integers for the label colours, and x/y
               ' pairs for the QuickCall, Anruf and Profile windows.
               Sende("GETCONFIG|4711|6|intranet.example|2|CTRL+Q|True|False|-16776961|-256|100|110|200|210|300|310")
               Dim e = F.Einstellungen
               Assert.True(e.RadioButton6.Checked)
               Assert.False(e.RadioButton4.Checked)
               Assert.Equal("intranet.example", e.TextBox1.Text)
               Assert.True(e.RadioButton2.Checked)
               Assert.Equal("CTRL+Q", e.ComboBox1.Text)
               ' The flag True selects RadioButton11 and the flag False selects RadioButton10; the
               ' save test below shows RadioButton9 and RadioButton12 producing the opposite
               ' values.
               Assert.True(e.RadioButton11.Checked)
               Assert.True(e.RadioButton10.Checked)
               Assert.Equal(New Point(100, 110), F.QuickCall.Location)
               Assert.Equal(New Point(200, 210), F.Anruf.Location)
               Assert.Equal(New Point(300, 310), F.Profile.Location)
               Assert.Equal(Color.Blue.ToArgb(), F.Kontakte.Label1.BackColor.ToArgb())
               Assert.Equal(Color.Yellow.ToArgb(), F.Rufe.Label2.ForeColor.ToArgb())
               ' Receiving a GETCONFIG is also expected to mark the client as having been online.
               Assert.True(F.main.clientwasonline)
           End Sub)
    End Sub

    <Fact>
    Public Sub SaveConfigSendsWhatGetConfigReadsBack()
        Ui(Sub()
               Dim e = F.Einstellungen
               e.RadioButton7.Checked = True
               e.TextBox1.Text = "tpm.example"
               e.RadioButton1.Checked = True
               e.ComboBox1.Text = "F9"
               e.RadioButton9.Checked = True
               e.RadioButton12.Checked = True
               e.Label1.BackColor = Color.Green
               e.Label1.ForeColor = Color.Black
               F.QuickCall.Location = New Point(11, 12)
               e.saveconfig()
               Dim zeile As String = Gesendet()
               ' Only the prefix up to and including the QuickCall y value "|12|" is compared, so
               ' fields sent after it do not affect this check.
               Assert.Equal("SETCONFIG|4711|7|tpm.example|1|F9|False|True|" & Color.Green.ToArgb() & "|" & Color.Black.ToArgb() & "|11|12|", zeile.Substring(0, zeile.IndexOf("|12|") + 4))

               ' Every control is changed away from the saved values, so the assertions further
               ' down pass only if the echoed GETCONFIG restores each one.
               e.RadioButton5.Checked = True
               e.TextBox1.Text = ""
               e.RadioButton2.Checked = True
               e.ComboBox1.Text = "F2"
               e.RadioButton11.Checked = True
               e.RadioButton10.Checked = True
               e.Label1.BackColor = Color.Red
               F.QuickCall.Location = New Point(50, 60)
               ' The line that was sent is fed back with only its command name changed, which
               ' checks that SETCONFIG and GETCONFIG use the same field order.
               Sende(zeile.Replace("SETCONFIG|", "GETCONFIG|"))
               Assert.True(e.RadioButton7.Checked)
               Assert.Equal("tpm.example", e.TextBox1.Text)
               Assert.True(e.RadioButton1.Checked)
               Assert.Equal("F9", e.ComboBox1.Text)
               Assert.True(e.RadioButton9.Checked)
               Assert.True(e.RadioButton12.Checked)
               Assert.Equal(Color.Green.ToArgb(), e.Label1.BackColor.ToArgb())
               Assert.Equal(New Point(11, 12), F.QuickCall.Location)
           End Sub)
    End Sub

    <Fact>
    Public Sub GetConfigWithoutFieldsKeepsTheSettings()
        Ui(Sub()
               Dim e = F.Einstellungen
               e.RadioButton5.Checked = True
               e.TextBox1.Text = "bleibt"
               ' A GETCONFIG carrying only the user id has no fields to apply, so the controls
               ' keep what was set here.
               Sende("GETCONFIG|4711")
               Assert.True(e.RadioButton5.Checked)
               Assert.Equal("bleibt", e.TextBox1.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingADeviceMakesItTheStandardDevice()
        Ui(Sub()
               Sende("GETDEVICES|4711|+43316123200|+43664123200")
               Verwerfen()
               ' Index 1 is the second device in the GETDEVICES list, +43664123200, so that number
               ' becomes the standard device in the main form and in both labels.
               F.Einstellungen.ListBox1.SelectedIndex = 1
               Assert.Equal("SETSTANDARDDEVICE|4711|+43664123200", Gesendet())
               Assert.Equal("+43664123200", F.main.MyStandardDevice)
               Assert.Equal("+43664123200", F.Einstellungen.Label5.Text)
               Assert.Equal("+43664123200", F.QuickCall.Label5.Text)
           End Sub)
    End Sub
End Class
