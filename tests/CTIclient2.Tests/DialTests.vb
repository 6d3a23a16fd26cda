' Dialling, profiles, the hot keys, the switchboard, the floating windows.
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

Public Class DialTests

    ''' <summary>
    ''' Hands main's protected WndProc the message &amp;H312 (WM_HOTKEY) with the hot key's id in
    ''' WParam, as Windows does when that hot key is pressed; reflection is needed because WndProc
    ''' is not public.
    ''' </summary>
    Private Sub Hotkey(ByVal id As Integer)
        Dim m As Message = Message.Create(F.main.Handle, &H312, New IntPtr(id), IntPtr.Zero)
        GetType(CTIclient2.main).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.main, {m})
    End Sub

    <Fact>
    Public Sub QuickCallDialsAndTheCallEndsEitherWay()
        Ui(Sub()
               Dim q = F.QuickCall
               Dim a = F.Anruf
               q.Show()
               q.Label5.Text = "+43316123200"
               ' The typed 0316 987654 goes out normalised as +43316987654, after the own device
               ' taken from Label5.
               q.TextBox1.Text = "0316 987654"
               q.AnrufenToolStripMenuItem.PerformClick()
               Assert.Equal("QUICKCALL|4711|+43316123200|+43316987654", Gesendet())
               ' The call window's Button1 stays disabled until the server's reply brings a call
               ' id.
               Assert.False(a.Button1.Enabled)
               ' The reply's last field, 1001, is the id that ENDCALL sends back when the call is
               ' ended.
               Sende("QUICKCALL|4711|+43316987654|1001")
               Assert.True(a.Visible)
               Assert.True(a.Button1.Enabled)
               a.AnrufenToolStripMenuItem.PerformClick()
               Assert.Equal("ENDCALL|1001", Gesendet())
               Assert.False(a.Visible)

               ' With 1002 as the current call, a disconnect for the older 1001 leaves the window
               ' open; only the current id's disconnect closes it and resets Label9 to 0.
               a.startquickcall("+43316123200", "+43316987654")
               Sende("QUICKCALL|4711|+43316987654|1002", "CALLDISCONNECTED|1001")
               Assert.True(a.Visible)
               Sende("CALLDISCONNECTED|1002")
               Assert.False(a.Visible)
               Assert.Equal("0", a.Label9.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub QuickCallStaysDisabledWithoutAValidNumberAndDevice()
        Ui(Sub()
               Dim q = F.QuickCall
               q.Label5.Text = "+43316123200"
               ' The button needs a 0 or + prefix, at least seven characters and a device:
               ' 316987654 has no prefix, 0316987 has exactly seven, 031698 only six.
               q.TextBox1.Text = "316987654"
               Assert.False(q.Button1.Enabled)
               q.TextBox1.Text = "0316987"
               Assert.True(q.Button1.Enabled)
               q.TextBox1.Text = "031698"
               Assert.False(q.Button1.Enabled)
               ' An empty or --- device disables the button even for a valid number. A new number
               ' is typed each time so the text really changes; assigning the same text raises no
               ' TextChanged.
               q.Label5.Text = ""
               q.TextBox1.Text = "0316987654"
               Assert.False(q.Button1.Enabled)
               q.Label5.Text = "---"
               q.TextBox1.Text = "0316987655"
               Assert.False(q.Button1.Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub ProfilesListSwitchAndDeactivate()
        Ui(Sub()
               Dim p = F.Profile
               Sende("GETPROFILELIST|4711|Büro|Homeoffice|Urlaub")
               Assert.Equal({"Büro", "Homeoffice", "Urlaub"}, p.ListBox1.Items.Cast(Of String)())
               p.ListBox1.SelectedIndex = 1
               p.ÄndernToolStripMenuItem.PerformClick()
               Assert.Equal("SETPROFILE|4711|Homeoffice", Gesendet())
               Sende("SETPROFILE|4711|Homeoffice")
               Assert.Equal("Homeoffice", p.Label4.Text)
               ' On this window the item named AnrufenToolStripMenuItem deactivates the profile.
               p.AnrufenToolStripMenuItem.PerformClick()
               Assert.Equal("DEACTIVATEPROFILE|4711", Gesendet())
               Sende("DEACTIVATEPROFILE|4711")
               ' Once the server confirms, the client asks for the active profile again; an empty
               ' answer shows KEINES here and in ReleaseNotes' Label14.
               Assert.Equal("GETACTIVEPROFILE|4711", Gesendet())
               Sende("GETACTIVEPROFILE|4711|")
               Assert.Equal("KEINES", p.Label4.Text)
               Assert.Equal("KEINES", F.ReleaseNotes.Label14.Text)
               p.Hide()
           End Sub)
    End Sub

    ' The window manager activates the window, then its text is selected, as a user does it.
    Private Sub Markieren(ByVal fenster As Form, ByVal tb As TextBox)
        ' Activate may not take effect at once, so it is retried while messages are pumped until
        ' the form is active; only then do focus and selection land in its text box.
        WarteBis(Function()
                     fenster.Activate()
                     Return Form.ActiveForm Is fenster
                 End Function)
        tb.Focus()
        tb.SelectAll()
    End Sub

    <Fact>
    Public Sub HotkeyDialsTheSelectedNumberOrOpensWahlhilfe()
        Ui(Sub()
               ' The selected text stands in another window, which the window manager activates.
               Dim fenster As New Form()
               ' The selection holds more than the number; the hot key dials just the number,
               ' normalised to +43316987654.
               Dim tb As New TextBox() With {.Text = "Tel. 0316 987654"}
               fenster.Controls.Add(tb)
               fenster.Show()
               Markieren(fenster, tb)
               F.main.MyStandardDevice = "+43316123200"
               ' RadioButton11 makes the hot key dial at once; RadioButton9 below makes it open
               ' QuickCall with the number instead.
               F.Einstellungen.RadioButton11.Checked = True
               Hotkey(2)
               Assert.Equal("QUICKCALL|4711|+43316123200|+43316987654", Gesendet())
               F.Anruf.Hide()

               F.Einstellungen.RadioButton9.Checked = True
               Markieren(fenster, tb)
               Hotkey(2)
               Assert.True(F.QuickCall.Visible)
               Assert.Equal("+43316987654", F.QuickCall.TextBox1.Text)
               ' In that mode nothing may be sent; the short wait keeps the check quick.
               Assert.Null(Gesendet(300))
               F.QuickCall.Hide()
               fenster.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub SwitchboardListsSearchesCountsTheAbsentAndDials()
        ' Ten fields per person: the list shows the first as item text, dials the fourth, and the
        ' search for graz below matches the ninth.
        Dim liste As String = "Berger|Anna|200|+43664123200|ANWESEND|Büro|a@x|j|Graz|V|Huber|Bernd|201|+43664123201|ABWESEND|Urlaub|b@x|j|Graz|T|Gruber|Maria|202|+43664123202|besprechung|Büro|m@x|j|Wien|E|"
        ' A minimal HTTP/1.0 server on a free loopback port answers every request with that list,
        ' whatever was asked; its thread ends when Stop makes AcceptTcpClient throw.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim web As New Thread(Sub()
                                  Try
                                      While True
                                          Using c = listener.AcceptTcpClient()
                                              Dim s = c.GetStream()
                                              Dim buf(4095) As Byte
                                              s.Read(buf, 0, buf.Length)
                                              Dim body = Encoding.UTF8.GetBytes(liste)
                                              Dim kopf = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf)
                                              s.Write(kopf, 0, kopf.Length)
                                              s.Write(body, 0, body.Length)
                                          End Using
                                      End While
                                  Catch
                                  End Try
                              End Sub) With {.IsBackground = True}
        web.Start()
        Dim vorher = WebRequest.DefaultWebProxy
        ' As default proxy, this server receives the client's web request whatever its URL;
        ' Finally puts the old proxy back.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port)
        Try
            Ui(Sub()
                   Dim v = F.vermittlung
                   ' With user id 4711 the hot key leaves the switchboard closed; with 74 it opens
                   ' it, and the id is restored at once.
                   Hotkey(3)
                   Assert.False(v.Visible)
                   F.main.MyUserID = 74
                   Try
                       Hotkey(3)
                   Finally
                       F.main.MyUserID = 4711
                   End Try
                   Assert.True(v.Visible)
                   ' Button1 loads the list: Label4 counts all three, Label6 the two that are not
                   ' ANWESEND, and the absent Huber shows dark red.
                   v.Button1.PerformClick()
                   Assert.Equal(3, v.ListView1.Items.Count)
                   Assert.Equal("3", v.Label4.Text)
                   Assert.Equal("2", v.Label6.Text)
                   Assert.Equal(Color.DarkRed, v.ListView1.Items(1).ForeColor)
                   ' The search ignores case: graz keeps the two Graz entries, one of them absent,
                   ' so Label6 drops to 1.
                   v.TextBox1.Text = "graz"
                   v.suche()
                   Assert.Equal({"Berger", "Huber"}, v.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                   Assert.Equal("1", v.Label6.Text)
                   F.main.MyStandardDevice = "+43316123200"
                   F.Einstellungen.RadioButton12.Checked = True
                   v.ListView1.Items(1).Selected = True
                   Ausloesen(v.ListView1, "OnDoubleClick")
                   Assert.Equal("QUICKCALL|4711|+43316123200|+43664123201", Gesendet())
                   F.Anruf.Hide()
                   v.Hide()
               End Sub)
        Finally
            WebRequest.DefaultWebProxy = vorher
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FloatingWindowsDockDragAndHide()
        Ui(Sub()
               Dim wa As Rectangle = SystemInformation.WorkingArea
               ' Every one of these windows has the same dock items in its context menu, looked up
               ' by name.
               For Each w As Form In {F.Anruf, F.QuickCall, F.Profile, F.Kontakte, F.Rufe}
                   w.Show()
                   w.Location = New Point(100, 100)
                   Dim menu = w.ContextMenuStrip.Items
                   menu("FensterObenDockenToolStripMenuItem").PerformClick()
                   Assert.Equal(0, w.Top)
                   menu("FensterLinksDockenToolStripMenuItem").PerformClick()
                   Assert.Equal(0, w.Left)
                   ' Right docking sets Left to the working area's width minus the window's;
                   ' bottom alignment leaves one extra pixel.
                   menu("FensterRechtsDockenToolStripMenuItem").PerformClick()
                   Assert.Equal(wa.Right - wa.Left - w.Width, w.Left)
                   menu("FensterUntenAusrichtenToolStripMenuItem").PerformClick()
                   Assert.Equal(wa.Bottom - wa.Top - w.Height - 1, w.Top)
                   menu("FensterSchließenToolStripMenuItem").PerformClick()
                   Assert.False(w.Visible)
               Next

               Dim k = F.Kontakte
               k.Show()
               ' The drag keeps the press point under the cursor: cursor (500,300) minus press
               ' (10,5) puts the window at (490,295).
               Cursor.Position = New Point(500, 300)
               Dim titel As Control = k.Controls("Label1")
               Ausloesen(titel, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
               Ausloesen(titel, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, 5, 0))
               Assert.Equal(New Point(490, 295), k.Location)
               Ausloesen(k.Controls("Label2"), "OnClick")
               Assert.False(k.Visible)
           End Sub)
    End Sub
End Class
