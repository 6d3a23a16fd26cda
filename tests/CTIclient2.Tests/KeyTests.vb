' The key check. No valid key is ever made; only rejected keys are tried.
Public Class KeyTests

    <Fact>
    Public Sub KeyWindowKeepsOkDisabledForTextThatIsNoKey()
        Ui(Sub()
               Dim s = F.SchluesselEingabe
               s.Show()
               ' Text that is no key leaves OK disabled, while PictureBox1 still holds an image.
               s.TextBox1.Text = "abc"
               Assert.False(s.Button1.Enabled)
               Assert.NotNull(s.PictureBox1.Image)
               s.Hide()
           End Sub)
    End Sub

    <Fact>
    Public Sub IsValidKeyRejectsEachWrongPart()
        Ui(Sub()
               Dim fk = F.Funktionen
               Assert.False(fk.IsValidKey("abc"))
               Assert.False(fk.IsValidKey(""))
               ' Each crypted text varies one part: the first field, the last field (? instead of
               ' !), a missing third field, and a number that is not numeric, is zero or is too
               ' large.
               Assert.False(fk.IsValidKey(fk.crypt("falsch|5|!")))
               Assert.False(fk.IsValidKey(fk.crypt("Das_ist_die_vc_user_id|5|?")))
               Assert.False(fk.IsValidKey(fk.crypt("Das_ist_die_vc_user_id|5")))
               Assert.False(fk.IsValidKey(fk.crypt("Das_ist_die_vc_user_id|abc|!")))
               Assert.False(fk.IsValidKey(fk.crypt("Das_ist_die_vc_user_id|0|!")))
               Assert.False(fk.IsValidKey(fk.crypt("Das_ist_die_vc_user_id|999999|!")))
           End Sub)
    End Sub
End Class
