Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
''' <summary>
''' Main tray form of the client. It keeps the single TCP connection to the server and runs the
''' listener thread that feeds each server line into GotMessage. Its timers log in, poll the
''' connection state and reconnect. It also registers the global hotkeys and routes their WM_HOTKEY
''' messages to the dial and switchboard windows.
''' </summary>
Public Class main
    ''' <summary>
    ''' Compared through Funktionen.versionnumbertoval with the version the server reports in a
    ''' GETCLIENTVERSION reply. Only a strictly higher server value starts an update.
    ''' </summary>
    Public MyClientVersion As String = "0.9.42"
    ''' <summary>
    ''' Default target, replaced when the command line carries an /IP switch.
    ''' </summary>
    Public ServerIpAddress As String = "cti.jallerel.example"
    ''' <summary>
    ''' Kept as a String and handed straight to TcpClient.Connect, which converts it implicitly. A
    ''' /PORT switch on the command line overrides it.
    ''' </summary>
    Public ServerPort As String = "12345"
    ''' <summary>
    ''' Zero means no valid key. The value is appended to almost every request and searched for in
    ''' replies to decide which ones belong to this user.
    ''' </summary>
    Public MyUserID As Integer = 0
    ''' <summary>
    ''' Filled from the GETSTANDARDDEVICE reply. The dial hotkey uses it as the calling device for a
    ''' direct quick call.
    ''' </summary>
    Public MyStandardDevice As String = ""
    ''' <summary>
    ''' Set by /ALLCALLS. When True, incoming calls skip the rights filter in GotMessage.
    ''' </summary>
    Public SeeAllCalls As Boolean = False
    ''' <summary>
    ''' Set by /ALLEVENTS. Every send, receive and status change is then written with a timestamp
    ''' into the Debug window's list.
    ''' </summary>
    Public SeeAllEvents As Boolean = False
    Public LogFile As Boolean = False
    Public ProVersion As Boolean = False
    Public MaxOpacity As Double = 1
    Public ShowWindowSeconds As Integer = 5
    ''' <summary>
    ''' True between a successful connect and the first read or write failure. Listen, send and
    ''' CheckOnlineState all clear it, and CheckOnlineState rebuilds the connection whenever it
    ''' finds it False.
    ''' </summary>
    Public clientonline As Boolean = False
    ''' <summary>
    ''' Set once a GETCONFIG reply has been handled.
    ''' </summary>
    Public clientwasonline As Boolean = False
    ''' <summary>
    ''' Declared without a type, so it is an Object. It is sent as the third field of the
    ''' GETCALLHISTORY request.
    ''' </summary>
    Public CallHistoryIntervalHours = 100
    ''' <summary>
    ''' Becomes True only when a LOGIN reply for this user arrives. It is cleared whenever the
    ''' connection is found offline, and it decides whether saveconfig runs before an update or on
    ''' exit.
    ''' </summary>
    Public UserLoggedIn As Boolean = False
    Public MeinServiceName As String = Path.GetFileName(Application.ExecutablePath)
    Public MeinNachname As String = ""
    Public MeinVorname As String = ""
    ''' <summary>
    ''' Each right is stored wrapped as "|x|". Contains("|" &amp; id &amp; "|") therefore matches
    ''' whole ids only. For example, "|12||34|" matches id 12 but not id 1.
    ''' </summary>
    Public MeineRechte As String = ""
    ''' <summary>
    ''' Reset to 0 whenever a CHECKSTATUS reply arrives.
    ''' </summary>
    Public checktimerstatus As Integer = 0
    ''' <summary>
    ''' The stream, writer and reader are created anew on every connect. They stay Nothing until the
    ''' first connect succeeds.
    ''' </summary>
    Private stream As NetworkStream
    Private streamw As StreamWriter
    Private streamr As StreamReader
    ''' <summary>
    ''' Replaced by a new TcpClient on every reconnect, because a closed client is not reconnected.
    ''' </summary>
    Private client As TcpClient = New TcpClient
    ''' <summary>
    ''' Created together with the form and started by startip. A Thread cannot be restarted, so
    ''' CheckOnlineState starts a fresh one and stores it here.
    ''' </summary>
    Private t As New Thread(AddressOf Listen)

    'Global Hotkeys
    Private Const Key_NONE As Integer = &H0
    ''' <summary>
    ''' Windows message that carries a registered hotkey. WndProc checks for it.
    ''' </summary>
    Private Const WM_HOTKEY As Integer = &H312


    'Key modification flags
    Enum ModKeys As Int32
        ''' <summary>
        ''' Flag values that can be combined with Or. registerhotkeys uses only MOD_ALT and
        ''' MOD_CONTROL.
        ''' </summary>
        MOD_ALT = &H1
        MOD_CONTROL = &H2
        MOD_SHIFT = &H4
        'Windows logo key
        MOD_WIN = &H8
    End Enum


    ''' <summary>
    ''' The id passed here comes back as WParam of the WM_HOTKEY message, which is how WndProc tells
    ''' the hotkeys apart.
    ''' </summary>
    Private Declare Function RegisterHotKey Lib "user32" ( _
    ByVal hWnd As IntPtr, _
    ByVal id As Integer, _
    ByVal fsModifier As Integer, _
    ByVal vk As Integer) As Integer

    ''' <summary>
    ''' Frees a hotkey by the same window handle and id used when it was registered.
    ''' </summary>
    Private Declare Sub UnregisterHotKey Lib "user32" ( _
    ByVal hWnd As IntPtr, _
    ByVal id As Integer)


    ''' <summary>
    ''' Startup runs in a fixed order. The form is hidden and the single-instance check runs first.
    ''' Then the command line is parsed, the offline state is set, the key is ensured and the first
    ''' connect is tried. Timers and tray icons are set up last, so they take over whether or not
    ''' the connect worked.
    ''' </summary>
    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opacity 0 keeps the main form invisible, so the program shows up only through its tray
        ' icons.
        Opacity = 0
        ' If another instance is running, it is asked to quit. If that fails, this instance ends
        ' at once.
        If Funktionen.AmIRunningAlready() Then
            If Not Funktionen.KillMe() Then
                MsgBox("Es ist bereits ein Programm mit dem Namen CTI.EXE aktiv! Dieses konnte nicht beendet werden. Bitte starten Sie den Taskmanager mit CTRL ALT + ENTF und stoppen Sie diesen Task !")
                End
            End If
        End If

        ' The command line is split on "/" and element 0 (anything before the first slash) is
        ' skipped. Example: "/IPhost /PORT 4000 /LOGFILE" gives "IPhost ", "PORT 4000 " and
        ' "LOGFILE".
        If Command().Trim.Length > 0 Then
            Dim parameters As Array
            parameters = Split(Command(), "/")
            For i = 1 To UBound(parameters)
                ' The prefix test ignores case and the value is taken from the rest after the
                ' prefix. For "PORT 4000 ", Mid from position 5 gives " 4000 ", which Trim turns
                ' into "4000".
                If UCase(Mid(parameters(i), 1, 2)) = "IP" Then
                    ServerIpAddress = Mid(parameters(i), 3, Len(parameters(i)))
                    ServerIpAddress = ServerIpAddress.Trim
                End If

                If UCase(Mid(parameters(i), 1, 4)) = "PORT" Then
                    ServerPort = Mid(parameters(i), 5, Len(parameters(i)))
                    ServerPort = ServerPort.Trim
                End If

                ' Flags are matched anywhere inside a segment, not only as its prefix.
                If UCase(parameters(i)).contains("ALLCALLS") Then
                    SeeAllCalls = True
                End If

                If UCase(parameters(i)).contains("ALLEVENTS") Then
                    SeeAllEvents = True
                End If

                If UCase(parameters(i)).contains("LOGFILE") Then
                    LogFile = True
                End If
            Next
        End If
        ' The offline state is set before connecting, so the display starts as offline until
        ' CheckOnlineState sees a live connection.
        Funktionen.CTIClientOffline()
        Funktionen.initfenster()
        If Funktionen.IsFirstProgramStart() = True Then
            SchluesselEingabe.ShowDialog()
        End If
        ' A result of 0 means the stored key is invalid. The key dialog is offered once more, and
        ' if the id is still 0, startup continues anyway.
        MyUserID = Funktionen.GetUserID()
        If MyUserID = 0 Then
            MsgBox("Ihr Schlüssel ist ungültig! Bitte fordern Sie am jallerel KundenPortal einen Neuen an!")
            SchluesselEingabe.ShowDialog()
            MyUserID = Funktionen.GetUserID()
        End If

        ' A failed first connect only shows a notice. CheckOnlineState keeps retrying every 3
        ' seconds.
        If startip() = False Then
            clientonline = False
            Info.showinfo("Es konnte keine Verbindung zum Server " & vbCrLf & ServerIpAddress & " Port:" & ServerPort & vbCrLf & "hergestellt werden!" & vbCrLf & vbCrLf & "Es wird weiterhin versucht eine Verbindung herzustellen", False)
            Info.TopMost = True

        End If

        ' The request batch fires after 1.5 s and the online check runs every 3 s.
        ' CheckStatusTimer starts at 600000 ms (10 minutes) and drops to 30 s once a CHECKSTATUS
        ' reply arrives.
        FireCommandsAtStartup.Interval = 1500
        FireCommandsAtStartup.Enabled = True
        CheckOnlineState.Interval = 3000
        CheckOnlineState.Enabled = True
        CheckStatusTimer.Interval = 600000
        CheckStatusTimer.Enabled = True
        ' Image 1 goes to NotifyIcon2, which carries the "disconnected" tooltip. Image 0 goes to
        ' NotifyIcon1, which carries the "connected" tooltip. CheckStatusTimer_Tick switches which
        ' of the two is visible.
        NotifyIcon2.Icon = Drawing.Icon.FromHandle(DirectCast(ImageList1.Images(1), System.Drawing.Bitmap).GetHicon)
        NotifyIcon1.Icon = Drawing.Icon.FromHandle(DirectCast(ImageList1.Images(0), System.Drawing.Bitmap).GetHicon)

        NotifyIcon1.Text = "Verbindung zum Server hergestellt!"
        NotifyIcon2.Text = "Verbindung zum Server unterbrochen!"

    End Sub
    ''' <summary>
    ''' Lets Listen marshal each received line onto the UI thread through Invoke.
    ''' </summary>
    Private Delegate Sub DGotMessage(ByVal s As String)


    ''' <summary>
    ''' Runs on the UI thread once per received line. The line is decrypted, then tested against
    ''' every command with independent If blocks using Contains, so one line can trigger more than
    ''' one block. Fields are split on "|". Most replies carry the command at index 0, the user id
    ''' at index 1 and the payload from index 2.
    ''' </summary>
    Private Sub GotMessage(ByVal s As String)

        Dim decodeditem As String = Funktionen.decrypt(s)
        If SeeAllEvents = True Then
            Debug.Show()
            Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (from server) " & decodeditem)
        End If
        ' Restarting the timer resets its countdown. While CHECKSTATUS replies keep arriving, the
        ' icon swap in CheckStatusTimer_Tick is pushed back 30 s each time.
        If decodeditem.Contains("CHECKSTATUS|" & MyUserID) Then
            checktimerstatus = 0
            CheckStatusTimer.Stop()
            CheckStatusTimer.Interval = 30000
            CheckStatusTimer.Start()
        End If

        If LogFile = True Then
            Funktionen.writelog(decodeditem)
        End If

        ' A LOGIN reply marks the user as logged in. If field 2 exists and is not "+OK", the
        ' program ends at once. A reply without field 2 is accepted.
        If decodeditem.Contains("LOGIN|" & MyUserID) Then
            UserLoggedIn = True
            Dim resultset As Array
            resultset = Split(decodeditem, "|")
            If UBound(resultset) >= 2 AndAlso resultset(2) <> "+OK" Then
                MsgBox("Ihre User-ID hat sich geändert - kontaktieren Sie den jallerel - Support! Programm wird beendet!")
                End
            End If
        End If
        ' The contact reply is a list of pairs starting at index 2: the number or id, then the
        ' name. The name becomes the row text and the id becomes SubItems(1), which the call and
        ' history lookups compare against. Both lists are cleared first, so row i-1 is always the
        ' row just added.
        If decodeditem.Contains("GETCONTACT|" & MyUserID) Then
            Dim contactresults As Array
            Dim i As Integer
            Dim n As Integer
            contactresults = Split(decodeditem, "|")
            i = 0
            KontakteHidden.ListView1.Items.Clear()

            Kontakte.ListView1.Items.Clear()
            ' Example: "GETCONTACT|5|111|X|222|Y|" has UBound 6, so n takes the values 2 and 4 and
            ' both pairs are added. A reply of "+ERR" leaves both lists empty.
            If UBound(contactresults) >= 2 AndAlso contactresults(2) <> "+ERR" Then
                For n = 2 To UBound(contactresults) - 2 Step 2
                    i = i + 1
                    Kontakte.ListView1.Items.Add(contactresults(n + 1))
                    Kontakte.ListView1.Items(i - 1).SubItems.Add(contactresults(n))

                    KontakteHidden.ListView1.Items.Add(contactresults(n + 1))
                    KontakteHidden.ListView1.Items(i - 1).SubItems.Add(contactresults(n))
                Next
            End If
        End If

        ' Field 2 is the first name and field 3 is the last name. Fields 4 up to UBound-1 are the
        ' rights. For "GETUSERRIGHTS|5|F|L|10|20|", MeineRechte becomes "|10||20|" and the
        ' trailing empty field is skipped.
        If decodeditem.Contains("GETUSERRIGHTS|" & MyUserID) AndAlso UBound(Split(decodeditem, "|")) >= 3 Then
            Dim rightsresults As Array
            Dim i As Integer = 0

            rightsresults = Split(decodeditem, "|")
            MeineRechte = ""
            MeinVorname = rightsresults(2)
            MeinNachname = rightsresults(3)

            ReleaseNotes.Label13.Text = MeinVorname & " " & MeinNachname

            For i = 4 To UBound(rightsresults) - 1
                MeineRechte += "|" & rightsresults(i) & "|"
            Next
            Info.showinfo("jallerel CTI Client:" & vbCrLf & vbCrLf & "Herzlich willkommen " & MeinVorname & " " & MeinNachname & "!" & vbCrLf & "Sie wurden erfolgreich angemeldet.", True)
        End If

        ' The match does not include the user id, so every call notice is received and filtered
        ' here. Field 3 is the caller number and field 2 is its display name. Fields 4 and 5 are
        ' checked against the rights, and field 6 is shown as well. At least seven fields are
        ' required.
        If decodeditem.Contains("INCOMINGCALL") AndAlso UBound(Split(decodeditem, "|")) >= 6 Then
            Dim callresults As Array
            Dim n As Integer = 0
            callresults = Split(decodeditem, "|")
            ' A local contact whose id equals the caller number replaces the display name from the
            ' server.
            For n = 0 To KontakteHidden.ListView1.Items.Count - 1
                If KontakteHidden.ListView1.Items(n).SubItems(1).Text = callresults(3) Then
                    callresults(2) = KontakteHidden.ListView1.Items(n).Text
                    Exit For
                End If

            Next
            ' A name equal to the number adds nothing, so it is blanked. A real name is wrapped in
            ' parentheses, for example "Y" becomes "(Y)".
            If callresults(2) = callresults(3) Then
                callresults(2) = ""
            Else
                callresults(2) = "(" & callresults(2) & ")"
            End If

            ' An empty caller number is shown as a fixed placeholder text.
            If callresults(3).trim = "" Then
                callresults(3) = "<RUFNUMMER UNTEDRÜCKT>"
            End If

            ' When field 6 equals field 4, it is replaced by a fixed label.
            If callresults(6) = callresults(4) Then
                callresults(6) = "jallerel"
            End If

            ' Without /ALLCALLS, a call is shown only if field 4 or field 5 is a whole token in
            ' MeineRechte. Val reads leading digits, so a field 4 of "74" equal to MyUserID is
            ' shown as the user's own name.
            If SeeAllCalls = True Then
                If Val(callresults(4)) = MyUserID Then
                    callresults(4) = MeinVorname & " " & MeinNachname
                End If
                IncomingCall.showincomingcall(callresults(3), callresults(2), callresults(4), "", callresults(6), Now, True)
            Else
                If MeineRechte.Contains("|" & callresults(4) & "|") Or MeineRechte.Contains("|" & callresults(5) & "|") Then
                    If Val(callresults(4)) = MyUserID Then
                        callresults(4) = MeinVorname & " " & MeinNachname
                    End If
                    IncomingCall.showincomingcall(callresults(3), callresults(2), callresults(4), "", callresults(6), Now, True)
                End If
            End If

        End If


        ' A deactivation notice sends a fresh GETACTIVEPROFILE request. Its reply is handled by
        ' the next block when it arrives as a later line.
        If decodeditem.Contains("DEACTIVATEPROFILE|" & MyUserID) Then
            send("GETACTIVEPROFILE|" & MyUserID)
        End If
        ' An empty profile name is displayed as "KEINES". A named profile also brings the Profile
        ' window to the front.
        If decodeditem.Contains("GETACTIVEPROFILE|" & MyUserID) AndAlso UBound(Split(decodeditem, "|")) >= 2 Then
            Dim profileresults As Array
            profileresults = Split(decodeditem, "|")

            If profileresults(2).trim = "" Then
                profileresults(2) = "KEINES"
            Else
                Profile.Show()
                Profile.Focus()
            End If


            Profile.Label4.Text = profileresults(2)
            ReleaseNotes.Label14.Text = profileresults(2)
        End If

        ' Unlike GETACTIVEPROFILE, this reply only updates the label and never opens the window.
        If decodeditem.Contains("SETPROFILE|" & MyUserID) AndAlso UBound(Split(decodeditem, "|")) >= 2 Then
            Dim profileresults As Array
            profileresults = Split(decodeditem, "|")

            If profileresults(2).trim = "" Then
                profileresults(2) = "KEINES"
            End If

            Profile.Label4.Text = profileresults(2)

        End If


        ' Profile names are listed from index 2 on. If the list is empty, SelectedIndex = 0
        ' throws, and the Try swallows the error.
        If decodeditem.Contains("GETPROFILELIST|" & MyUserID) Then
            Dim profilelistresults As Array
            Dim i As Integer = 0
            profilelistresults = Split(decodeditem, "|")
            Profile.ListBox1.Items.Clear()
            Try
                For i = 2 To UBound(profilelistresults)
                    Profile.ListBox1.Items.Add(profilelistresults(i))
                Next
                Profile.ListBox1.SelectedIndex = 0
            Catch
            End Try

        End If



        ' History records are six fields wide. For a record at n, n-1 holds the profile, n the
        ' called number, n+1 a status code, n+2 the contact id, n+3 the direction and n+4 the
        ' name. The loop reads a record only when n ≤ UBound-6. With UBound 15, for example, n
        ' takes the values 3 and 9.
        If decodeditem.Contains("GETCALLHISTORY|" & MyUserID) Then
            Dim callhistoryresults As Array
            Dim i As Integer
            Dim n As Integer

            callhistoryresults = Split(decodeditem, "|")

            i = 0
            Dim li As New ListViewItem
            Dim calledphoneno As String = ""
            Dim calltype As String = ""
            Dim resultok As Boolean = True
            Dim contactid As String = ""
            Dim contactname As String = ""
            Dim profilename As String = ""


            RufeHidden.ListView1.Items.Clear()

            For n = 3 To UBound(callhistoryresults) - 6 Step 6
                i = i + 1
                calledphoneno = callhistoryresults(n)
                calltype = callhistoryresults(n + 1)
                contactid = callhistoryresults(n + 2)
                ' The direction sets Eingehend or Ausgehend first, and status codes 1, 3, 4 and 5
                ' then override it. A direction of "INCOMMING" with status 4 ends up as
                ' "Versäumt". Any other status with an unknown direction keeps the raw status
                ' code.
                If UCase(callhistoryresults(n + 3)) = "INCOMMING" Then
                    calltype = "Eingehend"
                End If

                If UCase(callhistoryresults(n + 3)) = "OUTGOING" Then
                    calltype = "Ausgehend"
                End If


                If callhistoryresults(n + 1) = "1" Then
                    calltype = "Aktiv"
                End If

                If callhistoryresults(n + 1) = "3" Then
                    calltype = "Fehler"
                End If

                If callhistoryresults(n + 1) = "4" Then
                    calltype = "Versäumt"
                End If

                If callhistoryresults(n + 1) = "5" Then
                    calltype = "VoiceMail"
                End If


                ' The server's name is used unless a local contact with the same id supplies one.
                contactname = callhistoryresults(n + 4)

                For a = 0 To KontakteHidden.ListView1.Items.Count - 1
                    If KontakteHidden.ListView1.Items(a).SubItems(1).Text = contactid Then
                        contactname = KontakteHidden.ListView1.Items(a).Text
                        Exit For
                    End If
                Next

                profilename = callhistoryresults(n - 1)

                ' Column order is type, name, contact id, profile, called number. The IncomingCall
                ' fill-in below reads SubItems 1 to 3 by these positions.
                RufeHidden.ListView1.Items.Add(calltype)
                RufeHidden.ListView1.Items(i - 1).SubItems.Add(contactname)
                RufeHidden.ListView1.Items(i - 1).SubItems.Add(contactid)
                RufeHidden.ListView1.Items(i - 1).SubItems.Add(profilename)
                RufeHidden.ListView1.Items(i - 1).SubItems.Add(calledphoneno)

                ' Missed calls are shown in red and failed calls in dark red.
                If calltype = "Versäumt" Then
                    RufeHidden.ListView1.Items(i - 1).ForeColor = Drawing.Color.Red
                End If

                If calltype = "Fehler" Then
                    RufeHidden.ListView1.Items(i - 1).ForeColor = Drawing.Color.DarkRed
                End If
            Next
            Rufe.refreshlist()
            ' While IncomingCall still shows "kein", its labels are filled from the first
            ' "Eingehend" row of the history. Label7 gets the contact id plus the name in
            ' parentheses, and Label10 gets the profile.
            If IncomingCall.Label10.Text = "kein" Then
                If RufeHidden.ListView1.Items.Count > 0 Then
                    For k = 0 To RufeHidden.ListView1.Items.Count - 1
                        If RufeHidden.ListView1.Items(k).Text.ToUpper = "EINGEHEND" Then
                            IncomingCall.Label7.Text = RufeHidden.ListView1.Items(k).SubItems.Item(2).Text
                            If RufeHidden.ListView1.Items(k).SubItems.Item(1).Text <> "" Then
                                IncomingCall.Label7.Text &= "(" & RufeHidden.ListView1.Items(k).SubItems.Item(1).Text & ")"
                            End If
                            IncomingCall.Label8.Text = MyStandardDevice
                            IncomingCall.Label9.Text = "jallerel"
                            IncomingCall.Label10.Text = RufeHidden.ListView1.Items(k).SubItems.Item(3).Text
                            Exit For
                        End If
                    Next

                End If
            End If
        End If


        ' This match carries no user id. Field 1 is the version, field 2 the file location and
        ' field 3 the hash. A newer version disables UpdateCheckTimer, which suppresses the "no
        ' updates" notice. The config is saved if the user is logged in. RadioButton1 then
        ' installs the update and exits if that succeeds, while RadioButton2 only offers it in a
        ' dialog.
        If decodeditem.Contains("GETCLIENTVERSION") AndAlso UBound(Split(decodeditem, "|")) >= 3 Then
            Dim clientversionresults As Array
            Dim versionnumber As String
            Dim versionfileurl As String
            Dim versionfilehash As String
            clientversionresults = Split(decodeditem, "|")
            versionnumber = clientversionresults(1)
            versionfileurl = clientversionresults(2)
            versionfilehash = clientversionresults(3)
            ReleaseNotes.Label10.Text = versionnumber

            If Funktionen.versionnumbertoval(versionnumber) > Funktionen.versionnumbertoval(MyClientVersion) Then
                UpdateCheckTimer.Enabled = False

                If UserLoggedIn Then
                    Einstellungen.saveconfig()
                End If

                If Einstellungen.RadioButton1.Checked = True Then
                    If Funktionen.versionupdate(versionfileurl, versionfilehash) Then
                        endprogram()
                    End If
                End If

                If Einstellungen.RadioButton2.Checked = True Then
                    updatevorhanden.Label11.Text = versionfileurl
                    updatevorhanden.Label12.Text = versionfilehash
                    updatevorhanden.Label10.Text = versionnumber
                    updatevorhanden.Show()
                    updatevorhanden.TopMost = True
                End If

            End If
        End If

        ' The standard device is selected in QuickCall's list, which the GETDEVICES reply fills.
        ' The startup batch requests the devices first. If this reply were handled before the
        ' device list, nothing would be selected, and a later GETDEVICES clears the list again.
        If decodeditem.Contains("GETSTANDARDDEVICE|" & MyUserID) AndAlso UBound(Split(decodeditem, "|")) >= 2 Then
            Dim deviceresults As Array
            deviceresults = Split(decodeditem, "|")
            MyStandardDevice = deviceresults(2)
            For n = 0 To QuickCall.ListBox1.Items.Count - 1
                If QuickCall.ListBox1.Items(n) = deviceresults(2) Then
                    QuickCall.ListBox1.SetSelected(n, True)
                End If
            Next

            QuickCall.TextBox1.Focus()
            QuickCall.Label5.Text = deviceresults(2)
            Einstellungen.Label5.Text = deviceresults(2)

        End If

        ' Both device lists are rebuilt from index 2 to the end, including any trailing empty
        ' field.
        If decodeditem.Contains("GETDEVICES|" & MyUserID) Then
            Dim deviceresults As Array
            Dim i As Integer = 0
            deviceresults = Split(decodeditem, "|")
            Einstellungen.ListBox1.Items.Clear()
            QuickCall.ListBox1.Items.Clear()
            For i = 2 To UBound(deviceresults)
                QuickCall.ListBox1.Items.Add(deviceresults(i))
                Einstellungen.ListBox1.Items.Add(deviceresults(i))
            Next
            QuickCall.TextBox1.Focus()
        End If

        ' Field 3 is stored in Anruf.Label9 as the running call's key, which CALLDISCONNECTED
        ' compares against.
        If decodeditem.Contains("QUICKCALL|" & MyUserID) AndAlso UBound(Split(decodeditem, "|")) >= 3 Then

            Dim callresults As Array
            callresults = Split(decodeditem, "|")
            Anruf.Label9.Text = callresults(3)

        End If

        ' Any line containing this marker has at least two fields, so index 1 always exists. Only
        ' a disconnect for the call stored in Label9 closes the call window, stops its duration
        ' timer and resets the key to "0".
        If decodeditem.Contains("CALLDISCONNECTED|") Then
            Dim callresults As Array
            callresults = Split(decodeditem, "|")
            If callresults(1) = Anruf.Label9.Text Then
                Anruf.Hide()
                Anruf.Gespraechsdauer.Enabled = False
                Anruf.Label9.Text = "0"
            End If

        End If


        ' The whole decoded line is handed to Einstellungen.getconfig to parse.
        If decodeditem.Contains("GETCONFIG|" & MyUserID) Then
            Einstellungen.getconfig(decodeditem)
            clientwasonline = True

        End If

    End Sub

    ''' <summary>
    ''' Assigning to startip sets the return value. The method starts the field thread t, which can
    ''' run only once, so later connections are built in CheckOnlineState_Tick instead.
    ''' </summary>
    Function startip() As Boolean
        Try
            client.Connect(ServerIpAddress, ServerPort)
            If client.Connected Then
                If SeeAllEvents = True Then
                    Debug.Show()
                    Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (STATUS) = Connected")
                End If
                stream = client.GetStream()
                streamw = New StreamWriter(stream)
                streamr = New StreamReader(stream)

                ' As a background thread, the listener does not keep the process alive.
                ' clientonline is set before Start, so the listener's loop condition is already
                ' True on its first check.
                t.IsBackground = True
                clientonline = True
                t.Start()
                startip = True
                If SeeAllEvents = True Then
                    Debug.Show()
                    Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (STATUS) = Listenthread Started")
                End If

            Else
                startip = False
                clientonline = False
                Exit Function
            End If
        Catch e As Exception
            startip = False
            clientonline = False
            Exit Function
        End Try
        ' Reached only on success, because every failure path leaves through Exit Function. Errors
        ' while reading the endpoint are ignored.
        If SeeAllEvents = True Then
            Try
                Debug.Show()
                Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (IP - INFO) " & client.Client.LocalEndPoint.ToString)
            Catch
            End Try
        End If
    End Function

    ''' <summary>
    ''' One protocol message per line. A Nothing from ReadLine means the server closed the stream,
    ''' and it is turned into an exception so it shares the failure path. Invoke blocks until
    ''' GotMessage has finished, so lines are handled in arrival order. Any failure clears
    ''' clientonline, which ends the loop and leaves reconnecting to CheckOnlineState.
    ''' </summary>
    Private Sub Listen()
        While clientonline = True
            Try
                Dim zeile As String = streamr.ReadLine
                If zeile Is Nothing Then Throw New IOException("Verbindung vom Server beendet")
                Me.Invoke(New DGotMessage(AddressOf GotMessage), zeile)

            Catch
                clientonline = False
                If SeeAllEvents Then
                    Debug.Show()
                    Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (ERROR) Listener Offline " & Me.Text)
                End If

            End Try
        End While


    End Sub

    ''' <summary>
    ''' Logs the plain text, then writes it encrypted as one line and flushes it so it leaves
    ''' immediately. Before the first successful connect, streamw is Nothing, and the resulting
    ''' exception is caught like any write error, which marks the client offline.
    ''' </summary>
    Sub send(ByVal text As String)
        If SeeAllEvents = True Then
            Debug.Show()
            Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " --> to server --> " & text)
        End If
        If LogFile = True Then
            Funktionen.writelog(text)
        End If
        Try
            streamw.WriteLine(Funktionen.crypt(text))
            streamw.Flush()
        Catch
            clientonline = False
            If SeeAllEvents Then
                Debug.Show()
                Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (ERROR) Fehler beim Senden! " & text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs every 3 s. A connection whose LOGIN reply has not arrived by a tick is treated as
    ''' offline too. The startup batch is re-enabled so the next successful connection logs in
    ''' again.
    ''' </summary>
    Private Sub CheckOnlineState_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckOnlineState.Tick
        CheckOnlineState.Interval = 3000
        If clientonline = False Then
            UserLoggedIn = False
        End If
        If UserLoggedIn = False Then
            FireCommandsAtStartup.Enabled = True
            clientonline = False
        End If
        ' While offline, every secondary window is hidden.
        If clientonline = False Then
            Anruf.Hide()
            Einstellungen.Hide()
            Kontakte.Hide()
            Profile.Hide()
            QuickCall.Hide()
            ReleaseNotes.Hide()
            Rufe.Hide()
            SchluesselEingabe.Hide()
            updatevorhanden.Hide()
        End If
        If clientonline = False Then


            ' The old listener is aborted and the old client closed before a new TcpClient and a
            ' new listener thread are built. client is assigned before Connect, so a failed
            ' attempt still gets closed on the next tick, and that tick retries.
            Funktionen.CTIClientOffline()
            Try
                t.Abort()
            Catch
            End Try

            client.Close()
            If SeeAllEvents Then
                Debug.Show()
                Debug.ListBox1.Items.Add(Now.ToString("HH:mm:ss.fffffff") & " (CONNECTION LOST) neue Connection aufgebaut !")
            End If
            If LogFile Then
                Funktionen.writelog(" (CONNECTION LOST) neue Connection aufgebaut !")
            End If
            Try
                Dim newclient As New TcpClient
                client = newclient
                newclient.Connect(ServerIpAddress, ServerPort)
                stream = newclient.GetStream()
                streamw = New StreamWriter(stream)
                streamr = New StreamReader(stream)
                clientonline = True
                Dim newt As New Thread(AddressOf Listen)
                newt.IsBackground = True
                newt.Start()
                t = newt
            Catch
            End Try
        Else
            Funktionen.CTIClientOnline()

        End If
    End Sub

    ''' <summary>
    ''' The timer switches itself off only once the client is online. While offline, each tick still
    ''' sends the whole batch, and the sends fail quickly. LOGIN goes first, and GETDEVICES precedes
    ''' GETSTANDARDDEVICE so the device list exists before the standard device is selected in it.
    ''' </summary>
    Private Sub FireCommandsAtStartup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FireCommandsAtStartup.Tick
        If clientonline Then
            FireCommandsAtStartup.Enabled = False
        End If
        send("LOGIN|" & MyUserID)
        send("GETDEVICES|" & MyUserID)
        send("GETSTANDARDDEVICE|" & MyUserID)
        send("GETCONFIG|" & MyUserID)
        send("GETACTIVEPROFILE|" & MyUserID)
        send("GETPROFILELIST|" & MyUserID)
        send("GETUSERRIGHTS|" & MyUserID)
        send("GETCONTACT|" & MyUserID)
        send("GETCALLHISTORY|" & MyUserID & "|" & CallHistoryIntervalHours)
        send("GETCLIENTVERSION")
        registerhotkeys()
    End Sub



    Private Sub KontakteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KontakteToolStripMenuItem.Click
        Kontakte.Show()
        Kontakte.Focus()
        Kontakte.TopMost = True
    End Sub

    Private Sub LetztenAnrufAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LetztenAnrufAnzeigenToolStripMenuItem.Click
        ' Empty fields and False reopen the call window without new call data. GotMessage passes
        ' real data and True.
        IncomingCall.showincomingcall("", "", "", "", "", "", False)
    End Sub

    Private Sub ProfileAnzeigenSchaltenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfileAnzeigenSchaltenToolStripMenuItem.Click
        Profile.Show()
        Profile.Focus()
        Profile.TopMost = True
    End Sub

    ''' <summary>
    ''' Each checked option in Einstellungen acts on its own, so the double-click opens whatever is
    ''' selected there.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If Einstellungen.RadioButton6.Checked = True Then
            Kontakte.Show()
            Kontakte.TopMost = True
        End If
        If Einstellungen.RadioButton5.Checked = True Then
            Rufe.Show()
            Rufe.TopMost = True
        End If

        If Einstellungen.RadioButton4.Checked = True Then
            QuickCall.Show()
            QuickCall.TopMost = True
        End If

        If Einstellungen.RadioButton7.Checked = True Then
            System.Diagnostics.Process.Start("http://demo.jallerel.example/tpm")
        End If

        If Einstellungen.RadioButton8.Checked = True Then
            System.Diagnostics.Process.Start("http://" & Einstellungen.TextBox1.Text)
        End If

    End Sub

    ''' <summary>
    ''' A left click toggles the call window through its opacity. At 0 or below it is shown again,
    ''' otherwise it is made invisible without closing it.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If IncomingCall.Opacity <= 0 Then
                    IncomingCall.showincomingcall("", "", "", "", "", "", False)
                Else
                    IncomingCall.Opacity = 0
                End If

            Case Windows.Forms.MouseButtons.Right

        End Select
    End Sub

    Private Sub AnruflisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnruflisteToolStripMenuItem.Click
        Rufe.Show()
        Rufe.Focus()
        Rufe.TopMost = True
    End Sub

    Private Sub ReleaseNotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReleaseNotesToolStripMenuItem.Click
        ReleaseNotes.Show()
        ReleaseNotes.Focus()
        ReleaseNotes.TopMost = True
    End Sub

    Private Sub ProgrammendeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammendeToolStripMenuItem.Click
        endprogram()
    End Sub

    Private Sub WahlhilfeF8ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WahlhilfeF8ToolStripMenuItem.Click
        QuickCall.Show()
        QuickCall.Focus()
        QuickCall.TopMost = True

    End Sub

    Private Sub LetztenAusgehAnrufZeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LetztenAusgehAnrufZeigenToolStripMenuItem.Click
        ' The last outgoing call window reopens only if Label4, normalized by NumberTransformate,
        ' is still a valid number.
        If Funktionen.IsValidNumber(Funktionen.NumberTransformate(Anruf.Label4.Text)) Then
            Anruf.Show()
            Anruf.TopMost = True
        End If
    End Sub

    ''' <summary>
    ''' The config is saved while the user is still logged in. LOGOUT is sent before the socket
    ''' closes. Disposing the tray icons removes them from the tray before End stops the process.
    ''' </summary>
    Public Sub endprogram()
        If UserLoggedIn Then
            Einstellungen.saveconfig()
        End If
        send("LOGOUT|" & MyUserID)
        t.Abort()
        client.Close()
        deregisterhotkeys()
        NotifyIcon1.Dispose()
        NotifyIcon2.Dispose()
        End
    End Sub

    ''' <summary>
    ''' Hotkey id 2 is the dial key chosen in ComboBox1. The text must match one of the listed
    ''' labels exactly, otherwise no dial key is registered. Id 3 is registered only for the user
    ''' ids listed at the end.
    ''' </summary>
    Sub registerhotkeys()
        If Einstellungen.ComboBox1.Text = "F2" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H71)
        End If
        If Einstellungen.ComboBox1.Text = "F3" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H72)
        End If
        If Einstellungen.ComboBox1.Text = "F4" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H73)
        End If
        If Einstellungen.ComboBox1.Text = "F6" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H75)
        End If
        If Einstellungen.ComboBox1.Text = "F8" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H77)
        End If
        If Einstellungen.ComboBox1.Text = "F9" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H78)
        End If
        If Einstellungen.ComboBox1.Text = "F10" Then
            RegisterHotKey(Me.Handle, &H2, Key_NONE, &H79)
        End If
        If Einstellungen.ComboBox1.Text = "ALT+A" Then
            RegisterHotKey(Me.Handle, &H2, ModKeys.MOD_ALT, &H41)
        End If
        If Einstellungen.ComboBox1.Text = "CTRL+W" Then
            RegisterHotKey(Me.Handle, &H2, ModKeys.MOD_CONTROL, &H57)
        End If

        If Einstellungen.ComboBox1.Text = "CTRL+Q" Then
            RegisterHotKey(Me.Handle, &H2, ModKeys.MOD_CONTROL, &H51)
        End If

        If Einstellungen.ComboBox1.Text = "CTRL+LEERTASTE" Then
            RegisterHotKey(Me.Handle, &H2, ModKeys.MOD_CONTROL, &H20)
        End If

        If (MyUserID = 74) Or (MyUserID = 12794) Or (MyUserID = 11540) Then
            RegisterHotKey(Me.Handle, &H3, Key_NONE, &H76)
        End If
    End Sub

    ''' <summary>
    ''' Frees both ids used in registerhotkeys.
    ''' </summary>
    Sub deregisterhotkeys()
        ' Unregister hotkey.

        UnregisterHotKey(Me.Handle, &H2)
        UnregisterHotKey(Me.Handle, &H3)
    End Sub


    ''' <summary>
    ''' WM_HOTKEY delivers the registered id in WParam.
    ''' </summary>
    <System.STAThreadAttribute()> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_HOTKEY Then

            Select Case m.WParam
                Case &H2S

                    ' The dial key works only while online. The clipboard is cleared so stale text
                    ' is not dialed. Ctrl+C is sent to the foreground window to copy its
                    ' selection, there is a 300 ms wait for the copy, and the text is then
                    ' normalized by NumberTransformate.
                    If clientonline = True Then
                        Dim temp As String

                        Clipboard.Clear()

                        My.Computer.Keyboard.SendKeys("^c", True)
                        Threading.Thread.Sleep(300)
                        temp = Clipboard.GetText(TextDataFormat.Text)

                        temp = Funktionen.NumberTransformate(temp)

                        ' With RadioButton11 checked, a valid number is dialed at once from
                        ' MyStandardDevice. Anything else is placed in QuickCall for the user to
                        ' edit.
                        If Einstellungen.RadioButton11.Checked = True Then
                            If Funktionen.IsValidNumber(temp) Then
                                Anruf.startquickcall(MyStandardDevice, temp)
                                Anruf.Show()
                                Anruf.TopMost = True
                            Else
                                QuickCall.TextBox1.Text = temp
                                QuickCall.Show()
                                QuickCall.TopMost = True
                                QuickCall.Focus()
                                QuickCall.TextBox1.Focus()
                            End If
                        Else
                            QuickCall.TextBox1.Text = temp
                            QuickCall.Show()
                            QuickCall.TopMost = True
                            QuickCall.Focus()
                            QuickCall.TextBox1.Focus()

                        End If
                    End If

                Case &H3S 'F7

                    ' The same user id list as in registerhotkeys is checked again before the
                    ' switchboard window opens.
                    If (MyUserID = 74) Or (MyUserID = 12794) Or (MyUserID = 11540) Then

                        vermittlung.Show()
                        vermittlung.Focus()
                        vermittlung.TextBox1.Focus()

                    End If
            End Select
        End If

        ' Every message, hotkey or not, still goes to the base handler.
        MyBase.WndProc(m)

    End Sub


    Private Sub EinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinstellungenToolStripMenuItem.Click
        Einstellungen.Show()
        Einstellungen.TopMost = True

    End Sub


    ''' <summary>
    ''' One-shot timer: it sends GETCONFIG once and then disables itself.
    ''' </summary>
    Private Sub GetConfigTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetConfigTimer.Tick
        send("GETCONFIG|" & MyUserID)
        GetConfigTimer.Enabled = False
    End Sub

    Private Sub AufUpdatesPrüfenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufUpdatesPrüfenToolStripMenuItem.Click
        ' The timer is armed before the request is sent. If a newer-version reply arrives within 2
        ' s, GotMessage disables it. Otherwise its tick reports that no update exists, and that
        ' includes a reply with an equal or older version.
        UpdateCheckTimer.Enabled = True
        UpdateCheckTimer.Interval = 2000
        send("GETCLIENTVERSION")
    End Sub

    Private Sub UpdateCheckTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateCheckTimer.Tick
        UpdateCheckTimer.Enabled = False
        Info.showinfo("jallerel CTI Client:" & vbCrLf & vbCrLf & "Keine Softwareupdates vorhanden! ", True)
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        endprogram()
    End Sub

    ''' <summary>
    ''' Each tick swaps the visible tray icon, so exactly one of the two icons is shown at a time.
    ''' </summary>
    Private Sub CheckStatusTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckStatusTimer.Tick
        If NotifyIcon1.Visible = True Then
            NotifyIcon2.Visible = True
            NotifyIcon1.Visible = False
        Else
            NotifyIcon2.Visible = False
            NotifyIcon1.Visible = True
        End If
    End Sub


End Class
