' Connect and log in, reconnect, the welcome, the event log and log file, the keep-alive.
Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection

Public Class SessionTests

    <Fact>
    Public Sub StartupCommandsGoOutEncryptedAndLoginOkLogsIn()
        Ui(Sub()
               Dim m = F.main
               ' An interval of 1 ms fires the startup timer almost at once; after its ten
               ' commands it disables itself.
               m.FireCommandsAtStartup.Interval = 1
               m.FireCommandsAtStartup.Enabled = True
               ' Roh yields the raw line, which must not show LOGIN in plain text.
               Dim leitung As String = Harness.Roh()
               Assert.DoesNotContain("LOGIN", leitung)
               Assert.Equal("LOGIN|4711", F.Funktionen.decrypt(leitung))
               Dim rest = Enumerable.Range(0, 9).Select(Function(i) Gesendet()).ToArray()
               Assert.Equal({"GETDEVICES|4711", "GETSTANDARDDEVICE|4711", "GETCONFIG|4711", "GETACTIVEPROFILE|4711", "GETPROFILELIST|4711", "GETUSERRIGHTS|4711", "GETCONTACT|4711", "GETCALLHISTORY|4711|100", "GETCLIENTVERSION"}, rest)
               Assert.False(m.FireCommandsAtStartup.Enabled)
               ' The server's +OK answer sets UserLoggedIn.
               Sende("LOGIN|4711|+OK")
               Assert.True(m.UserLoggedIn)
           End Sub)
    End Sub

    <Fact>
    Public Sub ServerClosingTheConnectionMakesTheClientConnectAnew()
        Ui(Sub()
               Dim m = F.main
               ' UserLoggedIn is saved and restored, as all tests share one main form.
               Dim angemeldet As Boolean = m.UserLoggedIn
               m.UserLoggedIn = True
               ' A 50 ms online check notices the closed connection quickly and makes the client
               ' connect anew.
               m.CheckOnlineState.Interval = 50
               m.CheckOnlineState.Enabled = True
               Try
                   NeuVerbinden()
                   ' The lost connection lost the login: the startup commands go out again.
                   Assert.Equal("LOGIN|4711", Gesendet())
               Finally
                   m.CheckOnlineState.Enabled = False
                   m.UserLoggedIn = angemeldet
               End Try
               ' An empty Sende still waits for its CHECKSTATUS round trip, which proves server
               ' lines arrive over the new connection.
               Sende()
               Assert.True(m.clientonline)
               ' client is a private field of main, read by reflection.
               Dim client = DirectCast(GetType(CTIclient2.main).GetField("client", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m), TcpClient)
               Assert.True(client.Connected)
           End Sub)
    End Sub

    <Fact>
    Public Sub UserRightsSetNameAndRightsAndGreet()
        Ui(Sub()
               ' Closed by its X, the pop-up is transparent until the next one shows.
               F.Info.showinfo("", False)
               Ausloesen(F.Info.Label2, "OnClick")
               Sende("GETUSERRIGHTS|4711|Anna|Berger|4711|200|")
               Assert.Equal("Anna", F.main.MeinVorname)
               Assert.Equal("Berger", F.main.MeinNachname)
               ' Each right after the names is kept in its own pair of pipes: 4711 and 200 give
               ' |4711||200|.
               Assert.Equal("|4711||200|", F.main.MeineRechte)
               Assert.True(F.Info.Visible)
               Assert.Contains("Herzlich willkommen Anna Berger!", F.Info.Label3.Text)
               ' Opacity 1.0 shows the greeting undid the transparency that the X left.
               Assert.Equal(1.0, F.Info.Opacity)
           End Sub)
    End Sub

    <Fact>
    Public Sub CheckStatusResetsTheStatusTimerToThirtySeconds()
        Ui(Sub()
               ' A far-off interval first, so 30000 can only come from the CHECKSTATUS handling.
               F.main.CheckStatusTimer.Interval = 600000
               Sende("CHECKSTATUS|4711")
               Assert.Equal(30000, F.main.CheckStatusTimer.Interval)
               Assert.True(F.main.CheckStatusTimer.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub AllEventsShowsEachLineAndLogFileAppendsIt()
        Ui(Sub()
               ' The log file is named after today's date beside the executable; it is deleted
               ' first so only this run's lines are read.
               Dim logdatei As String = Path.GetDirectoryName(Application.ExecutablePath) + "\" + Now.ToString("yyyyMMdd") & ".log"
               File.Delete(logdatei)
               F.main.SeeAllEvents = True
               F.main.LogFile = True
               Try
                   Sende("GETACTIVEPROFILE|4711|Ereignis")
               Finally
                   F.main.SeeAllEvents = False
                   F.main.LogFile = False
               End Try
               ' Each line in Debug's list carries a prefix and (from server) before the text.
               Assert.Contains(F.Debug.ListBox1.Items.Cast(Of String)(), Function(z) z.EndsWith(" (from server) GETACTIVEPROFILE|4711|Ereignis"))
               Assert.Contains("GETACTIVEPROFILE|4711|Ereignis", File.ReadAllText(logdatei))
               File.Delete(logdatei)
               F.Debug.Hide()
           End Sub)
    End Sub
End Class
