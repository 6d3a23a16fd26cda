Imports System.Net
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports System.Diagnostics

''' <summary>
''' Gathers helper routines shared by the client's forms. They cover string encryption with a key
''' derived from vcp, a license key kept in cticonfig.txt beside the executable, phone number
''' normalization, downloading and starting an update, preparing and colouring forms, and a daily
''' log file.
''' </summary>
Public Class Funktionen

    ''' <summary>
    ''' The key is the 16-byte MD5 hash of the UTF-8 bytes of vcp, and a new random IV is made on
    ''' every call. The result is Base64 of the IV followed by the ciphertext, so the same text
    ''' encrypts differently each time. For example, 5 bytes of text give 16 IV bytes plus one
    ''' 16-byte padded block, which is 32 bytes or 44 Base64 characters.
    ''' </summary>
    Public Function crypt(ByVal txt As String) As String
        Dim EncryptBuffer As Byte()
        Dim returnText As String

        ''vorbereiten
        Dim RijndaelKey As New RijndaelManaged
        Dim M5KeyProvider As New MD5CryptoServiceProvider
        Dim M5HashKey As Byte() = M5KeyProvider.ComputeHash(Encoding.UTF8.GetBytes(vcp))
        M5KeyProvider.Clear()
        ' MD5 yields 16 bytes, so assigning it sets a 128-bit key.
        RijndaelKey.Key = M5HashKey

        ''create the IV
        RijndaelKey.GenerateIV()
        Dim MyIV As Byte() = RijndaelKey.IV

        ''create the memory stream and 
        '' store the IV as a prefix block
        Dim msEncrypt As New MemoryStream
        ' The IV must come first: decrypt reads exactly the first 16 bytes back as the IV before
        ' decrypting the rest.
        msEncrypt.Write(MyIV, 0, MyIV.Length)

        ''create the crypto object
        Dim csEncrypt As New CryptoStream(msEncrypt, RijndaelKey.CreateEncryptor, CryptoStreamMode.Write)

        ''encrypt the text
        EncryptBuffer = Encoding.UTF8.GetBytes(txt)
        csEncrypt.Write(EncryptBuffer, 0, EncryptBuffer.Length)
        ' FlushFinalBlock writes the padded last block into msEncrypt; reading the stream before
        ' this would leave the final block out of the output.
        csEncrypt.FlushFinalBlock()

        ''get the data and convert to string
        Dim FinalText As Byte() = msEncrypt.ToArray
        returnText = Convert.ToBase64String(FinalText)

        ''cleanup
        csEncrypt.Close()
        RijndaelKey.Clear()

        Return returnText
    End Function

    ''' <summary>
    ''' Reverses crypt using the same vcp-derived key and the IV stored in the first 16 bytes. Any
    ''' failure, such as bad Base64, a different key or bad padding, lands in the Catch and yields
    ''' an empty string.
    ''' </summary>
    Public Function decrypt(ByVal txt As String) As String
        Try
            ''declare
            Dim DecryptBuffer As Byte()
            Dim DecryptCount As Integer

            ''vorbereiten
            Dim RijndaelKey As New RijndaelManaged
            ' 128 bits / 8 = 16 bytes, the Rijndael default block size and so the length of the IV
            ' written by crypt.
            Dim ivLen As Integer = 128 \ 8
            Dim M5KeyProvider As New MD5CryptoServiceProvider
            Dim M5HashKey As Byte() = M5KeyProvider.ComputeHash(Encoding.UTF8.GetBytes(vcp))
            M5KeyProvider.Clear()

            ''convert the text from Base 64
            Dim ByteText As Byte() = Convert.FromBase64String(txt)

            ''create the input memory stream
            Dim msDecrypt As New MemoryStream(ByteText)

            ''read the prepended IV block
            Dim iv As Byte() = New Byte(15) {}
            msDecrypt.Read(iv, 0, ivLen)

            ''set the IV and key values
            RijndaelKey.IV = iv
            RijndaelKey.Key = M5HashKey

            ''create a decryption object
            Dim csDecrypt As New CryptoStream(msDecrypt, RijndaelKey.CreateDecryptor, CryptoStreamMode.Read)

            ''decipher the text
            ReDim DecryptBuffer(CInt(msDecrypt.Length - ivLen))
            DecryptCount = csDecrypt.Read(DecryptBuffer, 0, DecryptBuffer.Length)
            ' DecryptCount limits decoding to the bytes actually produced, so padding and the
            ' unused buffer tail are excluded.
            decrypt = Encoding.UTF8.GetString(DecryptBuffer, 0, DecryptCount)

            ''cleanup
            csDecrypt.Close()
            RijndaelKey.Clear()
        Catch
            ' The empty result is what IsValidKey receives for undecryptable input; it then fails
            ' the marker check.
            decrypt = ""
        End Try

    End Function

    ''' <summary>
    ''' Supplies the passphrase hashed by both crypt and decrypt. Changing the returned value makes
    ''' every previously stored key in cticonfig.txt undecryptable.
    ''' </summary>
    Public Function vcp() As String
        'public key
        Dim pk As String
        pk = "<ENCRYPTION-KEY>"
        Return pk
    End Function

    ''' <summary>
    ''' Encodes each character as its position in the alphabet string followed by "\". "|" is
    ''' position 0, so "ab" becomes "1\2\".
    ''' </summary>
    Public Function Cryptold(ByVal sText As String) As String
        'Create useralphabet
        Dim AlphabetString As String = "|abcdefghijklmnopqrstuvwxyz1234567890!""§$%&/()=?-.,;:_'*+#^°<> ßABCDEFGHIJKLMNOPQRSTUVWXYZäöüÄÖÜ"

        Dim sC As Integer, nC As Integer, sCrypto As String

        sCrypto = ""
        For nC = 0 To sText.Length - 1
            ' Characters absent from the alphabet are dropped silently, so they cannot be restored
            ' by DeCryptold.
            If AlphabetString.Contains(sText(nC)) Then
                sC = AlphabetString.IndexOf(sText(nC))
                sCrypto = sCrypto & sC & "\"
            End If
        Next nC
        Cryptold = sCrypto

    End Function

    ''' <summary>
    ''' Splits on "\" and maps each number back to its alphabet character. "1\2\" splits into "1",
    ''' "2" and an empty last element.
    ''' </summary>
    Public Function DeCryptold(ByVal sText As String) As String

        'Split Text by \
        Dim sUTF, AlphabetString As String, nC As Integer
        'UTF - Ausgabe
        'Split by \
        Dim aChange As Array = Split(sText, "\")

        'Create userAlphabet
        AlphabetString = "|abcdefghijklmnopqrstuvwxyz1234567890!""§$%&/()=?-.,;:_'*+#^°<> ßABCDEFGHIJKLMNOPQRSTUVWXYZäöüÄÖÜ"
        sUTF = ""


        ' Stopping one short of UBound skips the empty element left by the trailing "\".
        For nC = 0 To UBound(aChange) - 1
            ' The element is a string used as a late-bound index; a non-numeric element throws.
            sUTF = sUTF & AlphabetString(aChange(nC))
        Next nC
        DeCryptold = sUTF
    End Function

    ''' <summary>
    ''' The only test for a first start is whether cticonfig.txt exists in the executable's folder;
    ''' WriteKeyToFile creates that file.
    ''' </summary>
    Public Function IsFirstProgramStart() As Boolean
        'Datei im Pfad sdownloadpfad+"\cticonfig.txt"
        Dim sdownloadpfad As String
        sdownloadpfad = Path.GetDirectoryName(Application.ExecutablePath)
        If Not File.Exists(sdownloadpfad + "\cticonfig.txt") Then
            'nicht vorhanden
            Return True
        Else
            'vorhanden
            Return False
        End If
    End Function

    ''' <summary>
    ''' After decryption the key must have at least three "|"-separated fields: a fixed marker text,
    ''' a numeric user id and "!". So "Das_ist_die_vc_user_id|42|!" is accepted, and any fields
    ''' after the third are ignored.
    ''' </summary>
    Public Function IsValidKey(ByVal key As String) As Boolean
        'entschlüsseln

        Dim splitter As Array
        Dim schluessel As String = key
        Dim vc_user_id As String = ""

        schluessel = Me.decrypt(schluessel)

        splitter = Split(schluessel, "|")
        ' With fewer than three fields, indexing past the array throws, and the Catch turns that
        ' into False.
        Try
            If splitter(0) <> "Das_ist_die_vc_user_id" Then
                Return False
            End If

            vc_user_id = splitter(1)

            If splitter(2) <> "!" Then
                Return False
            End If

        Catch
            Return False
        End Try

        Try
            ' Or does not short-circuit, so CInt runs twice; a non-numeric id throws and returns
            ' False. Valid ids are 1 through 999998.
            If CInt(vc_user_id) <= 0 Or CInt(vc_user_id) >= 999999 Then
                Return False
            End If
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the user id from the stored key, or 0 when the file is missing, cannot be read, or
    ''' holds a key IsValidKey rejects.
    ''' </summary>
    Public Function GetUserID() As Integer

        Dim sdownloadpfad As String
        Dim filenbr As Integer
        Dim inhalt As String
        Dim ptest As Array

        sdownloadpfad = Path.GetDirectoryName(Application.ExecutablePath)
        ' FreeFile returns a file number not currently open, needed by FileOpen, Input and
        ' FileClose.
        filenbr = FreeFile()
        inhalt = ""

        If Not File.Exists(sdownloadpfad + "\cticonfig.txt") Then
            'nicht vorhanden
            Return 0
        Else
            Try
                FileOpen(filenbr, sdownloadpfad + "\cticonfig.txt", OpenMode.Input)
                ' Input reads one delimited field. Base64 contains no commas or quotes, so the
                ' whole key written by Print comes back as one field.
                Input(filenbr, inhalt)
                FileClose(filenbr)
            Catch
                Return 0
            End Try

            If IsValidKey(inhalt) Then
                ptest = Split(decrypt(inhalt), "|")
                ' The id field is a string converted to Integer on return; IsValidKey has already
                ' checked that it parses and lies in range.
                Return ptest(1)
            Else
                Return 0
            End If
        End If

    End Function

    ''' <summary>
    ''' OpenMode.Output truncates, so any earlier key is replaced. The key should be one IsValidKey
    ''' accepts; otherwise IsFirstProgramStart returns False while GetUserID returns 0.
    ''' </summary>
    Public Sub WriteKeyToFile(ByVal key As String)
        Dim sdownloadpfad As String
        Dim filenbr As Integer
        Dim inhalt As String
        Dim i
        Dim ptest As Object

        sdownloadpfad = Path.GetDirectoryName(Application.ExecutablePath)
        filenbr = FreeFile()
        FileOpen(filenbr, sdownloadpfad + "\cticonfig.txt", OpenMode.Output)
        Print(filenbr, key)
        FileClose(filenbr)
    End Sub

    ''' <summary>
    ''' The two tray icons are swapped so that exactly one is visible: NotifyIcon2 while offline,
    ''' NotifyIcon1 while online.
    ''' </summary>
    Public Sub CTIClientOffline()

        main.NotifyIcon1.Visible = False
        main.NotifyIcon2.Visible = True

    End Sub

    Public Sub CTIClientOnline()

        main.NotifyIcon2.Visible = False
        main.NotifyIcon1.Visible = True

    End Sub

    ''' <summary>
    ''' Reduces a number to digits and "+", then forces an international form. "0664 123 456"
    ''' becomes "0664123456", and then "+43664123456". "0049 30 123" becomes " +4930123" and is
    ''' trimmed to "+4930123".
    ''' </summary>
    Public Function NumberTransformate(ByVal nummer As String) As String
        'del everything beside + and 0123456789
        Dim lennr As Integer
        Dim nr As String
        Dim good As String

        nr = nummer
        lennr = nr.Length
        good = "+0123456789"

        nr = nr.Replace("(0)", "")

        For i As Integer = 1 To lennr
            If good.Contains(Mid(nr, i, 1)) = False Then
                nr = nr.Replace(Mid(nr, i, 1), "*")
            End If
        Next i
        nr = nr.Trim()
        nr = nr.Replace("*", "")
        nr = nr.Trim()

        If nr.StartsWith("00") Then
            Mid(nr, 1, 2) = " +"
        End If

        If nr.StartsWith("0") Then
            ' A single leading zero becomes "+43": the zero is replaced by "3" and "+4" is
            ' prepended.
            Mid(nr, 1, 1) = "3"
            nr = "+4" + nr
        End If

        nr = nr.Trim()

        'if start is not + or 00 or 0 then add +43 at start
        If Mid(nr, 1, 1) <> "0" And Mid(nr, 1, 1) <> "+" Then
            ' Numbers with no prefix also get "+43", for example "1234567" becomes "+431234567".
            ' An empty result becomes just "+43", because Mid of "" returns "".
            nr = "+43" + nr
        End If

        Return nr

    End Function

    ''' <summary>
    ''' Accepts a number starting with "0" or "+" that is at least 7 characters long. "+431234"
    ''' passes and "+43123" fails. The "00" test is already covered by the "0" test.
    ''' </summary>
    Public Function IsValidNumber(ByVal nummer As String) As Boolean

        If nummer.StartsWith("00") = False And nummer.StartsWith("+") = False And nummer.StartsWith("0") = False Then
            Return False
        End If

        If nummer.Length < 7 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Splits seconds into hours, minutes and seconds and also returns them through the optional
    ''' ByRef arguments. For 3725: 3725 \ 3600 = 1, (3725 − 3600) \ 60 = 2, leaving 5, which gives
    ''' "01:02:05". Hours do not wrap, so 360000 gives "100:00:00".
    ''' </summary>
    Public Function SecToTime(ByVal Seconds As Long, Optional ByRef rHour As Long = 0, Optional ByRef rMinute As Long = 0, Optional ByRef rSecond As Long = 0) As String
        rHour = Seconds \ 3600
        rMinute = (Seconds - (rHour * 3600)) \ 60
        rSecond = Seconds - (rHour * 3600) - (rMinute * 60)
        SecToTime = Format(rHour, "00") + ":" + Format(rMinute, "00") + ":" + Format(rSecond, "00")
    End Function

    ''' <summary>
    ''' Downloads the new client to CTINEW.exe and the updater to CTIUPDATE.exe in the executable's
    ''' folder, showing progress on the doupdate form. It returns False if either download fails. On
    ''' success it starts the updater and then calls main.endprogram.
    ''' </summary>
    Public Function versionupdate(ByVal downloadpfad1, ByVal downloadpfad2) As Boolean

        Dim sdownloadpfad As String

        sdownloadpfad = Path.GetDirectoryName(Application.ExecutablePath)

        'Doupdate
        doupdate.Label3.Text = "Download des neuen Clients ..."
        doupdate.Label4.Text = ""
        doupdate.Label5.Text = ""
        doupdate.Show()
        doupdate.Refresh()

        'delete letztem update
        Try
            ' The deletions come first so the File.Exists checks below do not skip a fresh
            ' download. Delete errors are ignored, and in that case the existing file is used as
            ' is.
            File.Delete(sdownloadpfad + "\CTIUPDATE.exe")
            File.Delete(sdownloadpfad + "\CTINEW.exe")
        Catch

        End Try

        Try
            Dim webClient As New System.Net.WebClient
            If Not File.Exists(sdownloadpfad + "\CTINEW.exe") Then
                webClient.DownloadFile(downloadpfad1, sdownloadpfad + "\CTINEW.exe")
            End If
        Catch

            doupdate.Label3.Text = "Download des Clients ... FEHLER !"
            Return False
        End Try

        doupdate.Label3.Text = "Download des Clients ... OK"
        doupdate.Label4.Text = "Download des Updaters ..."
        doupdate.Refresh()

        Try
            Dim webClient As New System.Net.WebClient
            If Not File.Exists(sdownloadpfad + "\CTIUPDATE.exe") Then
                webClient.DownloadFile(downloadpfad2, sdownloadpfad + "\CTIUPDATE.exe")
            End If
        Catch

            doupdate.Label4.Text = "Download des Updaters ... FEHLER !"
            Return False
        End Try

        doupdate.Label4.Text = "Download des Updaters ... OK"
        doupdate.Label5.Text = "Update wird durchgeführt ..."
        doupdate.Refresh()
        ' The pause keeps the final status visible before the updater starts and this program
        ' ends.
        Thread.Sleep(2000)

        versionupdate = True

        ' Shell starts the updater without waiting for it, and only then is main.endprogram
        ' called.
        Shell(sdownloadpfad + "\CTIUPDATE.exe")
        main.endprogram()

    End Function

    ''' <summary>
    ''' Each form is shown at opacity 0 and hidden again, so it is loaded without becoming visible.
    ''' Its opacity is then restored: main.MaxOpacity for IncomingCall and 1 for the others.
    ''' </summary>
    Public Sub initfenster()

        'init incomingcall
        With IncomingCall
            .Opacity = 0
            .Show()
            .Hide()
            .Opacity = main.MaxOpacity
        End With

        'init anruf
        With Anruf
            .Opacity = 0
            .Show()
            .Hide()
            .Opacity = 1
        End With

        'init kontakte
        With Kontakte
            .Opacity = 0
            .Show()
            .Hide()
            .Opacity = 1
        End With

        'init profile
        With Profile
            .Opacity = 0
            .Show()
            .Hide()
            .Opacity = 1
        End With

        'init rufe
        With Rufe
            .Opacity = 0
            .Show()
            .Hide()
            .Opacity = 1
        End With

        'init quickcall
        With QuickCall
            .Opacity = 0
            .Show()
            .Hide()
            .Opacity = 1
        End With

    End Sub

    Public Function versionnumbertoval(ByVal versionnumber As String) As Integer
        Dim retv As Integer
        Try
            Dim vers As Array
            vers = Split(versionnumber, ".")
            ' "2.3.15" gives 2×100000 + 3×1000 + 15 = 203015. Keeping the order correct needs a
            ' minor part below 100 and a patch part below 1000.
            retv = CInt(vers(0)) * 100000 + CInt(vers(1)) * 1000 + CInt(vers(2))
        Catch
        End Try
        ' On fewer than three parts or a non-numeric part, the assignment never completes and 0 is
        ' returned.
        Return retv
    End Function

    ''' <summary>
    ''' GetProcessesByName expects a name without extension, so ".EXE" and "*32" are removed first;
    ''' both replacements are case-sensitive. Any process with that name counts, including the
    ''' calling one.
    ''' </summary>
    Public Function AmIRunningAlready() As Boolean

        Dim count As Integer
        Dim name As String = main.MeinServiceName

        name = name.Replace(".EXE", "")
        name = name.Replace("*32", "")
        name = name.Trim()

        count = Process.GetProcessesByName(name).Count

        'Does client already running?
        If count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function KillMe() As Boolean

        Try
            ' Shell returns without waiting for taskkill, so True means only that the command was
            ' started.
            Shell("taskkill /IM " & main.MeinServiceName & " /F")
            Return True
        Catch
            Return False
        End Try

    End Function

    Public Sub writelog(ByVal eintrag As String)

        Dim filename As String
        Dim sdownloadpfad As String
        Dim filenbr As Integer

        sdownloadpfad = Path.GetDirectoryName(Application.ExecutablePath)

        ' Gives one file per day, named from the year followed by the two-digit month and day,
        ' with the ".log" extension.
        filename = sdownloadpfad + "\" + Format(Now.Year, "") & Format(Now.Month, "00") & Format(Now.Day, "00") & ".log"
        filenbr = FreeFile()
        FileOpen(filenbr, filename, OpenMode.Append)
        Try
            ' Print adds no line break of its own, so vbNewLine ends each "HH:mm:ss entry" line.
            ' Finally closes the file even if writing fails.
            Print(filenbr, Format(Now.Hour, "00") + ":" + Format(Now.Minute, "00") + ":" + Format(Now.Second, "00") & " " & eintrag & vbNewLine)
        Finally
            FileClose(filenbr)
        End Try

    End Sub

    Public Function Color2String(ByVal farbe) As String

        ' The argument is late-bound; ToArgb gives an Integer that becomes a decimal string. For
        ' example, opaque red becomes "-65536".
        Return farbe.ToArgb()

    End Function

    Public Function String2Color(ByVal farbe) As System.Drawing.Color

        ' The string is converted back to Integer for FromArgb, so "-65536" gives opaque red,
        ' making this the inverse of Color2String.
        Return Color.FromArgb(farbe)

    End Function

    ''' <summary>
    ''' Copies the back and fore colours of Einstellungen.Label1 onto Label1 and Label2 of each
    ''' form, and onto Label3 and Label2 of vermittlung. Einstellungen.Label1 must already carry the
    ''' chosen colours before this runs.
    ''' </summary>
    Public Sub SetWindowColors()

        Dim backgroundcolor As System.Drawing.Color
        Dim foregroundcolor As System.Drawing.Color

        'hole vordergrund und hintergrundfarbe aus Einstellungen

        backgroundcolor = Einstellungen.Label1.BackColor
        foregroundcolor = Einstellungen.Label1.ForeColor

        Anruf.Label1.BackColor = backgroundcolor
        Anruf.Label2.BackColor = backgroundcolor
        Anruf.Label2.ForeColor = foregroundcolor
        Anruf.Label1.ForeColor = foregroundcolor

        doupdate.Label1.BackColor = backgroundcolor
        doupdate.Label2.BackColor = backgroundcolor
        doupdate.Label2.ForeColor = foregroundcolor
        doupdate.Label1.ForeColor = foregroundcolor

        Einstellungen.Label1.BackColor = backgroundcolor
        Einstellungen.Label2.BackColor = backgroundcolor
        Einstellungen.Label2.ForeColor = foregroundcolor
        Einstellungen.Label1.ForeColor = foregroundcolor

        IncomingCall.Label1.BackColor = backgroundcolor
        IncomingCall.Label2.BackColor = backgroundcolor
        IncomingCall.Label2.ForeColor = foregroundcolor
        IncomingCall.Label1.ForeColor = foregroundcolor

        Info.Label1.BackColor = backgroundcolor
        Info.Label2.BackColor = backgroundcolor
        Info.Label2.ForeColor = foregroundcolor
        Info.Label1.ForeColor = foregroundcolor

        IncomingCall.Label1.BackColor = backgroundcolor
        IncomingCall.Label2.BackColor = backgroundcolor
        IncomingCall.Label2.ForeColor = foregroundcolor
        IncomingCall.Label1.ForeColor = foregroundcolor

        Kontakte.Label1.BackColor = backgroundcolor
        Kontakte.Label2.BackColor = backgroundcolor
        Kontakte.Label2.ForeColor = foregroundcolor
        Kontakte.Label1.ForeColor = foregroundcolor

        Profile.Label1.BackColor = backgroundcolor
        Profile.Label2.BackColor = backgroundcolor
        Profile.Label2.ForeColor = foregroundcolor
        Profile.Label1.ForeColor = foregroundcolor

        QuickCall.Label1.BackColor = backgroundcolor
        QuickCall.Label2.BackColor = backgroundcolor
        QuickCall.Label2.ForeColor = foregroundcolor
        QuickCall.Label1.ForeColor = foregroundcolor

        ReleaseNotes.Label1.BackColor = backgroundcolor
        ReleaseNotes.Label2.BackColor = backgroundcolor
        ReleaseNotes.Label2.ForeColor = foregroundcolor
        ReleaseNotes.Label1.ForeColor = foregroundcolor

        Rufe.Label1.BackColor = backgroundcolor
        Rufe.Label2.BackColor = backgroundcolor
        Rufe.Label2.ForeColor = foregroundcolor
        Rufe.Label1.ForeColor = foregroundcolor

        SchluesselEingabe.Label1.BackColor = backgroundcolor
        SchluesselEingabe.Label2.BackColor = backgroundcolor
        SchluesselEingabe.Label2.ForeColor = foregroundcolor
        SchluesselEingabe.Label1.ForeColor = foregroundcolor

        updatevorhanden.Label1.BackColor = backgroundcolor
        updatevorhanden.Label2.BackColor = backgroundcolor
        updatevorhanden.Label2.ForeColor = foregroundcolor
        updatevorhanden.Label1.ForeColor = foregroundcolor

        'vermittlung
        vermittlung.Label3.BackColor = backgroundcolor
        vermittlung.Label2.BackColor = backgroundcolor
        vermittlung.Label2.ForeColor = foregroundcolor
        vermittlung.Label3.ForeColor = foregroundcolor

    End Sub

    ''' <summary>
    ''' Returns the response body as text, or Nothing on any exception, so callers must check for
    ''' Nothing.
    ''' </summary>
    Function DownloadWebpage(ByVal URL As String) As String
        Dim str As System.IO.StreamReader = Nothing
        Dim receiveStream As Stream = Nothing
        Try
            ' ''        Create web request.
            Dim request As WebRequest = WebRequest.Create(URL)

            ' ''        Get the response.
            Dim response As WebResponse = request.GetResponse()

            ' ''        Get the stream containing content returned by the server.
            receiveStream = response.GetResponseStream()

            ' ''        Read the content.
            str = New StreamReader(receiveStream)
            Dim sContent As String = str.ReadToEnd()

            Return sContent
        Catch ex As Exception
            Return Nothing
        Finally
            ' The reader is closed before the stream it wraps; both checks cover a failure that
            ' occurs before either was created.
            If str IsNot Nothing Then str.Close()
            If receiveStream IsNot Nothing Then receiveStream.Close()
        End Try
    End Function

    Private Sub Funktionen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
