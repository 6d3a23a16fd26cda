' The about window and the update check.
Public Class UpdateTests

    <Fact>
    Public Sub AboutShowsVersionsUserAndActiveProfile()
        Ui(Sub()
               ' Label4 is expected to show 0.9.42, which none of these messages contain, while
               ' Label10 shows the server version 0.9.40.
               Sende("GETUSERRIGHTS|4711|Anna|Berger|4711|", "GETACTIVEPROFILE|4711|Büro", "GETCLIENTVERSION|0.9.40|http://u.example/n.exe|http://u.example/u.exe")
               F.main.ReleaseNotesToolStripMenuItem.PerformClick()
               Dim r = F.ReleaseNotes
               Assert.True(r.Visible)
               Assert.Equal("0.9.42", r.Label4.Text)
               Assert.Equal("0.9.40", r.Label10.Text)
               Assert.Equal("Anna Berger", r.Label13.Text)
               Assert.Equal("Büro", r.Label14.Text)
               r.Hide()
               F.Profile.Hide()
               F.Info.Hide()
           End Sub)
    End Sub

    <Fact>
    Public Sub OnlyANewerVersionIsReported()
        Ui(Sub()
               Dim u = F.updatevorhanden
               F.Einstellungen.RadioButton2.Checked = True
               u.Hide()
               ' 0.9.41 is older than 0.9.42 and 0.9.42 is the same version, so neither message
               ' may show the update window.
               Sende("GETCLIENTVERSION|0.9.41|http://u.example/n.exe|http://u.example/u.exe", "GETCLIENTVERSION|0.9.42|http://u.example/n.exe|http://u.example/u.exe")
               Assert.False(u.Visible)
               ' 0.10.0 counts as newer because the middle part compares as the number 10 against
               ' 9, not as text.
               Sende("GETCLIENTVERSION|0.10.0|http://u.example/n.exe|http://u.example/u.exe")
               Assert.True(u.Visible)
               Assert.Equal("0.10.0", u.Label10.Text)
               Assert.Equal("http://u.example/n.exe", u.Label11.Text)
               Assert.Equal("http://u.example/u.exe", u.Label12.Text)
               u.Hide()
           End Sub)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesWithoutANewerVersionSaysSoAfterTwoSeconds()
        Ui(Sub()
               F.Info.Hide()
               F.main.AufUpdatesPrüfenToolStripMenuItem.PerformClick()
               Assert.Equal("GETCLIENTVERSION", Gesendet())
               Sende("GETCLIENTVERSION|0.9.42|http://u.example/n.exe|http://u.example/u.exe")
               ' The check polls for up to 5000 ms, which leaves room for the two-second delay
               ' before the no-updates notice appears.
               WarteBis(Function() F.Info.Visible AndAlso F.Info.Label3.Text.Contains("Keine Softwareupdates vorhanden"), 5000)
               F.Info.Hide()
           End Sub)
    End Sub

    <Fact>
    Public Sub VersionNumbersCompareByTheirParts()
        Ui(Sub()
               Dim fk = F.Funktionen
               ' Parts compare in order as numbers, so 10 in the second part outweighs 9 whatever
               ' the third part holds.
               Assert.True(fk.versionnumbertoval("0.10.0") > fk.versionnumbertoval("0.9.42"))
               ' A higher first part outweighs any values in the later parts.
               Assert.True(fk.versionnumbertoval("1.0.0") > fk.versionnumbertoval("0.99.999"))
               Assert.Equal(fk.versionnumbertoval("0.9.42"), fk.versionnumbertoval("0.9.42"))
               ' A string without three numeric parts, such as "0.9" or "neu", yields 0.
               Assert.Equal(0, fk.versionnumbertoval("0.9"))
               Assert.Equal(0, fk.versionnumbertoval("neu"))
           End Sub)
    End Sub
End Class
