' Stand-in for the CTI server that the client talks to, and for the web addresses it fetches. The
' real server and the telephone system behind it can't be had here. It speaks the line protocol of
' shared/PROTOCOL.md on 127.0.0.1 from the data files in data/, and answers HTTP requests (the
' client runs with http_proxy pointing here) from data/www by the last segment of the path.
' Usage: CtiServer.exe <cti port> <http port>. Each line typed on standard input goes to every
' connected client, so a person plays the telephone system (INCOMINGCALL, CALLDISCONNECTED,
' CHECKSTATUS).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading

Module Program

    Class User
        Public Felder As String()           ' id, first name, last name, rights...
        Public Geraete As New List(Of String)
        Public Standardgeraet As String = ""
        Public Profile As New List(Of String)
        Public AktivesProfil As String = ""
        Public Konfiguration As String = ""  ' "|field|field..." as SETCONFIG sent it
        Public Kontakte As New List(Of String())   ' number, name
        Public Anrufe As New List(Of String())     ' time, duration, status, number, direction, name
    End Class

    Private ReadOnly Benutzer As New Dictionary(Of String, User)
    Private ReadOnly Clients As New List(Of StreamWriter)
    Private ReadOnly OffeneAnrufe As New Dictionary(Of String, String())  ' call id -> history entry
    Private ReadOnly Sperre As New Object
    Private NaechsteAnrufId As Integer = 1000
    Private DataDir As String

    Sub Main(ByVal args As String())
        DataDir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
        Laden()
        Dim cti As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        Dim http As New TcpListener(IPAddress.Loopback, CInt(args(1)))
        cti.Start()
        http.Start()
        Starten(Sub() Annehmen(cti, AddressOf Verbindung))
        Starten(Sub() Annehmen(http, AddressOf Webanfrage))
        Console.WriteLine("CtiServer: CTI on 127.0.0.1:" & args(0) & ", HTTP on 127.0.0.1:" & args(1))
        Dim zeile As String = Console.ReadLine()
        While zeile IsNot Nothing
            If zeile.Trim <> "" Then Eingabe(zeile.Trim)
            zeile = Console.ReadLine()
        End While
        ' With no standard input (run in the background) the server keeps serving.
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Starten(ByVal arbeit As ThreadStart)
        Dim t As New Thread(arbeit)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Annehmen(ByVal listener As TcpListener, ByVal behandeln As Action(Of TcpClient))
        While True
            Dim client As TcpClient = listener.AcceptTcpClient()
            Starten(Sub() behandeln(client))
        End While
    End Sub

    Private Function Zeilen(ByVal datei As String) As IEnumerable(Of String())
        Return File.ReadAllLines(Path.Combine(DataDir, datei)).Where(Function(z) z.Trim <> "" AndAlso Not z.StartsWith("#")).Select(Function(z) z.Split("|"c))
    End Function

    ' users.txt: id|first|last|right|right...; devices.txt: id|device...; profiles.txt: id|profile...
    ' contacts.txt: id|number|name; history.txt: id|time|duration|status|number|direction|name;
    ' The first device is the standard device. version.txt (version|client URL|updater URL) is read
    ' on each GETCLIENTVERSION, so a run can change the offered version.
    Private Sub Laden()
        For Each f In Zeilen("users.txt")
            Benutzer(f(0)) = New User With {.Felder = f}
        Next
        For Each f In Zeilen("devices.txt")
            Benutzer(f(0)).Geraete.AddRange(f.Skip(1))
            Benutzer(f(0)).Standardgeraet = f(1)
        Next
        For Each f In Zeilen("profiles.txt")
            Benutzer(f(0)).Profile.AddRange(f.Skip(1))
        Next
        For Each f In Zeilen("contacts.txt")
            Benutzer(f(0)).Kontakte.Add(f.Skip(1).ToArray())
        Next
        For Each f In Zeilen("history.txt")
            Benutzer(f(0)).Anrufe.Add(f.Skip(1).ToArray())
        Next
    End Sub

    ' The line encoding of Funktionen.crypt/decrypt: Base64 of a random IV and the AES-CBC cipher
    ' text, keyed by the MD5 hash of the client's key string.
    Private Function Schluessel() As Byte()
        Return MD5.Create().ComputeHash(Encoding.UTF8.GetBytes("<ENCRYPTION-KEY>"))
    End Function

    Private Function Verschluesseln(ByVal text As String) As String
        Using aes As Aes = Aes.Create()
            aes.Key = Schluessel()
            aes.GenerateIV()
            Dim daten As Byte() = Encoding.UTF8.GetBytes(text)
            Dim chiffre As Byte() = aes.CreateEncryptor().TransformFinalBlock(daten, 0, daten.Length)
            Return Convert.ToBase64String(aes.IV.Concat(chiffre).ToArray())
        End Using
    End Function

    Private Function Entschluesseln(ByVal text As String) As String
        Dim daten As Byte() = Convert.FromBase64String(text)
        Using aes As Aes = Aes.Create()
            aes.Key = Schluessel()
            aes.IV = daten.Take(16).ToArray()
            Return Encoding.UTF8.GetString(aes.CreateDecryptor().TransformFinalBlock(daten, 16, daten.Length - 16))
        End Using
    End Function

    Private Sub Senden(ByVal w As StreamWriter, ByVal text As String)
        Console.WriteLine("--> " & text)
        SyncLock w
            w.WriteLine(Verschluesseln(text))
            w.Flush()
        End SyncLock
    End Sub

    Private Sub AnAlle(ByVal text As String)
        Dim alle As StreamWriter()
        SyncLock Sperre
            alle = Clients.ToArray()
        End SyncLock
        For Each w In alle
            Try
                Senden(w, text)
            Catch
            End Try
        Next
    End Sub

    Private Sub Eingabe(ByVal zeile As String)
        Dim f As String() = zeile.Split("|"c)
        ' INCOMINGCALL|callId|name|number|userId|line|device enters the called user's history.
        If f(0) = "INCOMINGCALL" AndAlso f.Length >= 7 Then
            SyncLock Sperre
                If Benutzer.ContainsKey(f(4)) Then
                    Benutzer(f(4)).Anrufe.Insert(0, {Now.ToString("dd.MM.yyyy HH:mm:ss"), "00:00:00", "2", f(3), "INCOMMING", f(2)})
                End If
            End SyncLock
        End If
        AnAlle(zeile)
    End Sub

    Private Sub Verbindung(ByVal client As TcpClient)
        Dim stream As NetworkStream = client.GetStream()
        Dim r As New StreamReader(stream)
        Dim w As New StreamWriter(stream)
        SyncLock Sperre
            Clients.Add(w)
        End SyncLock
        Try
            Dim zeile As String = r.ReadLine()
            While zeile IsNot Nothing
                Dim text As String = Entschluesseln(zeile)
                Console.WriteLine("<-- " & text)
                If text.StartsWith("LOGOUT|") Then Exit While
                Dim antwort As String
                SyncLock Sperre
                    antwort = Befehl(text.Split("|"c))
                End SyncLock
                If antwort IsNot Nothing Then Senden(w, antwort)
                zeile = r.ReadLine()
            End While
        Catch ex As Exception
            Console.WriteLine("connection: " & ex.Message)
        End Try
        SyncLock Sperre
            Clients.Remove(w)
        End SyncLock
        client.Close()
    End Sub

    ' Answers one command; Nothing for those that get no answer.
    Private Function Befehl(ByVal f As String()) As String
        Dim uid As String = If(f.Length > 1, f(1), "")
        Dim kopf As String = f(0) & "|" & uid
        If f(0) = "GETCLIENTVERSION" Then Return "GETCLIENTVERSION|" & String.Join("|", Zeilen("version.txt").First())
        If f(0) = "ENDCALL" Then
            If OffeneAnrufe.ContainsKey(uid) Then
                Dim anruf As String() = OffeneAnrufe(uid)
                anruf(1) = (Now - Date.ParseExact(anruf(0), "dd.MM.yyyy HH:mm:ss", Nothing)).ToString("hh\:mm\:ss")
                anruf(2) = "2"
                OffeneAnrufe.Remove(uid)
            End If
            Starten(Sub() AnAlle("CALLDISCONNECTED|" & uid))
            Return Nothing
        End If
        If Not Benutzer.ContainsKey(uid) Then
            Return If(f(0) = "LOGIN", kopf & "|+ERR", Nothing)
        End If
        Dim u As User = Benutzer(uid)
        Select Case f(0)
            Case "LOGIN"
                Return kopf & "|+OK"
            Case "GETDEVICES"
                Return kopf & "|" & String.Join("|", u.Geraete)
            Case "SETSTANDARDDEVICE"
                u.Standardgeraet = f(2)
                Return "GETSTANDARDDEVICE|" & uid & "|" & u.Standardgeraet
            Case "GETSTANDARDDEVICE"
                Return kopf & "|" & u.Standardgeraet
            Case "SETCONFIG"
                u.Konfiguration = "|" & String.Join("|", f.Skip(2))
                Return Nothing
            Case "GETCONFIG"
                Return kopf & u.Konfiguration
            Case "GETACTIVEPROFILE"
                Return kopf & "|" & u.AktivesProfil
            Case "GETPROFILELIST"
                Return kopf & "|" & String.Join("|", u.Profile)
            Case "SETPROFILE"
                u.AktivesProfil = f(2)
                Return kopf & "|" & u.AktivesProfil
            Case "DEACTIVATEPROFILE"
                u.AktivesProfil = ""
                Return kopf
            Case "GETUSERRIGHTS"
                Return kopf & "|" & String.Join("|", u.Felder.Skip(1)) & "|"
            Case "GETCONTACT"
                If u.Kontakte.Count = 0 Then Return kopf & "|+ERR"
                Return kopf & "|" & String.Concat(u.Kontakte.Select(Function(k) k(0) & "|" & k(1) & "|"))
            Case "GETCALLHISTORY"
                ' The whole history, newest first; the hours field is not applied to it.
                Return kopf & "|" & String.Concat(u.Anrufe.Select(Function(a) String.Join("|", a) & "|")) & "|"
            Case "QUICKCALL"
                NaechsteAnrufId += 1
                Dim kontakt = u.Kontakte.FirstOrDefault(Function(k) k(0) = f(3))
                Dim anruf As String() = {Now.ToString("dd.MM.yyyy HH:mm:ss"), "00:00:00", "1", f(3), "OUTGOING", If(kontakt Is Nothing, "", kontakt(1))}
                u.Anrufe.Insert(0, anruf)
                OffeneAnrufe(CStr(NaechsteAnrufId)) = anruf
                Return kopf & "|" & f(3) & "|" & NaechsteAnrufId
        End Select
        Return Nothing
    End Function

    ' Proxy-style HTTP: "GET http://host/path/name HTTP/1.1" is answered with data/www/name.
    Private Sub Webanfrage(ByVal client As TcpClient)
        Try
            Dim stream As NetworkStream = client.GetStream()
            Dim r As New StreamReader(stream)
            Dim anfrage As String() = r.ReadLine().Split(" "c)
            While r.ReadLine() <> ""
            End While
            Dim name As String = anfrage(1).Split("?"c)(0)
            name = name.Substring(name.LastIndexOf("/") + 1)
            Dim datei As String = Path.Combine(DataDir, "www", name)
            Console.WriteLine("HTTP " & anfrage(1))
            Dim inhalt As Byte() = If(name <> "" AndAlso File.Exists(datei), File.ReadAllBytes(datei), Nothing)
            Dim kopf As String = If(inhalt Is Nothing, "HTTP/1.0 404 Not Found", "HTTP/1.0 200 OK") & vbCrLf &
                "Content-Type: application/octet-stream" & vbCrLf & "Content-Length: " & If(inhalt Is Nothing, 0, inhalt.Length) & vbCrLf &
                "Connection: close" & vbCrLf & vbCrLf
            Dim k As Byte() = Encoding.ASCII.GetBytes(kopf)
            stream.Write(k, 0, k.Length)
            If inhalt IsNot Nothing Then stream.Write(inhalt, 0, inhalt.Length)
            stream.Flush()
        Catch ex As Exception
            Console.WriteLine("HTTP: " & ex.Message)
        End Try
        client.Close()
    End Sub
End Module
