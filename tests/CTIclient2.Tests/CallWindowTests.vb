' Contacts, the call list and the incoming call pop-up.
Public Class CallWindowTests
    ''' <summary>
    ''' A GETCONTACT reply carries the user id, then number and name pairs; Steiner Paul must come
    ''' out as item 1 of each list, and Gruber Maria's number puts a name to callers below.
    ''' </summary>
    Private Const Kontakte As String = "GETCONTACT|4711|+43316987654|Gruber Maria|+436641234567|Steiner Paul|"

    <Fact>
    Public Sub GetContactFillsBothContactListsAndErrEmptiesThem()
        Ui(Sub()
               Sende(Kontakte)
               ' One reply fills both the shown contact window and its hidden twin; each row keeps
               ' the name as its text and the number as subitem 1.
               For Each liste In {F.Kontakte.ListView1, F.KontakteHidden.ListView1}
                   Assert.Equal(2, liste.Items.Count)
                   Assert.Equal("Steiner Paul", liste.Items(1).Text)
                   Assert.Equal("+436641234567", liste.Items(1).SubItems(1).Text)
               Next
               ' +ERR in place of the pairs empties both lists instead of leaving the old rows.
               Sende("GETCONTACT|4711|+ERR")
               Assert.Equal(0, F.Kontakte.ListView1.Items.Count)
               Assert.Equal(0, F.KontakteHidden.ListView1.Items.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub CallHistoryFillsTheListsAndTheLastIncomingCall()
        Ui(Sub()
               F.IncomingCall.Label10.Text = "kein"
               ' Contacts go first so the rows can get names. Each record has six fields: date,
               ' duration, a code, number, direction and a name that may be empty; an extra empty
               ' field ends the list.
               Sende(Kontakte, "GETCALLHISTORY|4711|16.12.2026 09:41:10|00:03:12|2|+43316987654|INCOMMING||16.12.2026 09:12:44|00:00:00|4|+436601112223|INCOMMING||15.12.2026 15:30:20|00:00:00|3|+43512000111|OUTGOING|Lechner||")
               Dim rows = F.RufeHidden.ListView1.Items
               Assert.Equal(3, rows.Count)
               ' Code 2 shows as Eingehend, and the empty name field is filled from the contacts
               ' by the number.
               Assert.Equal({"Eingehend", "Gruber Maria", "+43316987654", "16.12.2026 09:41:10", "00:03:12"}, rows(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
               ' Code 4 shows as Versäumt in red, though its direction is also INCOMMING.
               Assert.Equal("Versäumt", rows(1).Text)
               Assert.Equal(Color.Red, rows(1).ForeColor)
               ' Code 3 shows as Fehler in dark red and keeps the name given in the record.
               Assert.Equal("Fehler", rows(2).Text)
               Assert.Equal("Lechner", rows(2).SubItems(1).Text)
               Assert.Equal(Color.DarkRed, rows(2).ForeColor)
               Dim gezeigt = F.Rufe.ListView1.Items
               Assert.Equal(3, gezeigt.Count)
               Assert.Equal("+436601112223", gezeigt(1).SubItems(2).Text)
               Assert.Equal(Color.Red, gezeigt(1).ForeColor)
               ' The pop-up takes the first incoming record as its last call: the number, then the
               ' contact name in brackets.
               Assert.Equal("+43316987654(Gruber Maria)", F.IncomingCall.Label7.Text)
               Assert.Equal("16.12.2026 09:41:10", F.IncomingCall.Label10.Text)

               ' Once a call is shown, a new history leaves the pop-up's labels alone.
               Sende("GETCALLHISTORY|4711|16.12.2026 10:00:00|00:00:10|2|+436601112223|INCOMMING|||")
               ' The shown list is replaced, not appended to.
               Assert.Equal(1, F.Rufe.ListView1.Items.Count)
               Assert.Equal("16.12.2026 09:41:10", F.IncomingCall.Label10.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub IncomingCallShowsOnlyWithinTheRightsAndFadesOut()
        Ui(Sub()
               Dim ic = F.IncomingCall
               Sende(Kontakte, "GETUSERRIGHTS|4711|Anna|Berger|4711|200|")
               F.Info.Hide()
               ic.Opacity = 0
               ic.Hide()
               ' Neither 999 nor 998 is among the rights |4711||200| just received, so this call
               ' stays hidden.
               Sende("INCOMINGCALL|1|+4312345|+4312345|999|998|+43316123299")
               Assert.False(ic.Visible)

               ' One second lets the fade-out finish well within the five-second wait below.
               F.main.ShowWindowSeconds = 1
               Sende("INCOMINGCALL|2|+43316987654|+43316987654|4711|200|4711")
               Assert.True(ic.Visible)
               Assert.True(ic.Opacity > 0)
               Assert.Equal("+43316987654 (Gruber Maria)", ic.Label7.Text)
               Assert.Equal("Anna Berger", ic.Label8.Text)
               Assert.Equal("jallerel", ic.Label9.Text)
               WarteBis(Function() ic.Opacity <= 0, 5000)

               ' SeeAllCalls skips the rights check; with no contact only a space follows the
               ' number, and the callee shows as the raw 999. Finally restores both settings,
               ' since every test shares the one main form.
               F.main.SeeAllCalls = True
               Try
                   Sende("INCOMINGCALL|3|+4312345|+4312345|999|998|+43316123299")
               Finally
                   F.main.SeeAllCalls = False
                   F.main.ShowWindowSeconds = 5
               End Try
               Assert.True(ic.Opacity > 0)
               Assert.Equal("+4312345 ", ic.Label7.Text)
               Assert.Equal("999", ic.Label8.Text)
               ic.Opacity = 0
               ic.Hide()
           End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickOnAContactDialsIt()
        Ui(Sub()
               Sende(Kontakte)
               ' The QUICKCALL line carries user id, own device and target, so a standard device
               ' must be set before dialling.
               F.main.MyStandardDevice = "+43316123200"
               F.Kontakte.Show()
               F.Kontakte.ListView1.Items(1).Selected = True
               Ausloesen(F.Kontakte.ListView1, "OnDoubleClick")
               Assert.Equal("QUICKCALL|4711|+43316123200|+436641234567", Gesendet())
               F.Kontakte.Hide()
               F.Anruf.Hide()
           End Sub)
    End Sub
End Class
