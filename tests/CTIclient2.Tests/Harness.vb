' Test helper. Every form lives on one UI thread, since My.Forms' default instances belong to the
' thread that made them; a listener on 127.0.0.1 plays the CTI server that main.startip connects to.
' The key check stays in force: the tests begin behind it by setting main.MyUserID themselves.
Imports System.Collections.Concurrent
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports CTIclient2.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Harness
    Public Const Uid As Integer = 4711
    Private ReadOnly Auftraege As New BlockingCollection(Of Action)
    Private ReadOnly Empfangen As New BlockingCollection(Of String)
    Private UiThread As Thread
    Private Ende As Boolean
    Private Verbunden As Boolean
    Private ServerWriter As StreamWriter
    Private Lauscher As TcpListener

    Public ReadOnly Property F As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Private Sub Schleife()
        While Not Ende
            Dim a As Action = Nothing
            If Auftraege.TryTake(a, 5) Then a() Else Application.DoEvents()
        End While
    End Sub

    ''' <summary>Runs a test's body on the UI thread, with main connected, and rethrows its failure.</summary>
    Public Sub Ui(ByVal body As Action)
        SyncLock Auftraege
            If UiThread Is Nothing Then
                UiThread = New Thread(AddressOf Schleife) With {.IsBackground = True}
                UiThread.SetApartmentState(ApartmentState.STA)
                UiThread.Start()
                ' The UI thread leaves its loop before the runtime shuts down, which would
                ' otherwise abort it inside Windows Forms and may hang the process.
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                     Ende = True
                                                                     UiThread.Join(2000)
                                                                 End Sub
            End If
        End SyncLock
        Dim fehler As Exception = Nothing
        Dim fertig As New ManualResetEventSlim()
        Auftraege.Add(Sub()
                          Try
                              Verbinden()
                              Verwerfen()
                              body()
                          Catch ex As Exception
                              fehler = ex
                          End Try
                          fertig.Set()
                      End Sub)
        fertig.Wait()
        If fehler IsNot Nothing Then ExceptionDispatchInfo.Capture(fehler).Throw()
    End Sub

    Private Sub Verbinden()
        If Verbunden Then Return
        Verbunden = True
        Lauscher = New TcpListener(IPAddress.Loopback, 0)
        Lauscher.Start()
        Dim m = F.main
        m.MyUserID = Uid
        m.ServerIpAddress = "127.0.0.1"
        m.ServerPort = CType(Lauscher.LocalEndpoint, IPEndPoint).Port
        Dim handle = m.Handle
        ' As main_Load does before it connects: each window is made and loaded once.
        F.Funktionen.initfenster()
        Dim annehmen = Lauscher.AcceptTcpClientAsync()
        Assert.True(m.startip())
        VerbindungAnnehmen(annehmen)
    End Sub

    ''' <summary>Closes the server's side of the connection, as a server that goes away does, and takes
    ''' the client's next connection, pumping messages until it comes.</summary>
    Public Sub NeuVerbinden()
        ServerWriter.Close()
        Dim annehmen = Lauscher.AcceptTcpClientAsync()
        WarteBis(Function() annehmen.IsCompleted)
        VerbindungAnnehmen(annehmen)
    End Sub

    Private Sub VerbindungAnnehmen(ByVal annehmen As Tasks.Task(Of TcpClient))
        Dim stream = annehmen.Result.GetStream()
        ServerWriter = New StreamWriter(stream) With {.AutoFlush = True}
        Dim leser As New StreamReader(stream)
        Dim t As New Thread(Sub()
                                Try
                                    Dim z As String = leser.ReadLine()
                                    While z IsNot Nothing
                                        Empfangen.Add(z)
                                        z = leser.ReadLine()
                                    End While
                                Catch
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>
    ''' Sends lines to main as the server does and pumps messages until main has handled them: the
    ''' CHECKSTATUS line sent after them resets main.checktimerstatus.
    ''' </summary>
    Public Sub Sende(ByVal ParamArray zeilen As String())
        F.main.checktimerstatus = 1
        For Each z In zeilen.Concat({"CHECKSTATUS|" & Uid})
            ServerWriter.WriteLine(F.Funktionen.crypt(z))
        Next
        WarteBis(Function() F.main.checktimerstatus = 0)
    End Sub

    Public Sub WarteBis(ByVal bedingung As Func(Of Boolean), Optional ByVal ms As Integer = 10000)
        Dim ende As Date = Now.AddMilliseconds(ms)
        While Not bedingung()
            If Now > ende Then Throw New TimeoutException("condition not met")
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>The next line that the client sent, as it went over the wire; Nothing if none comes.</summary>
    Public Function Roh(Optional ByVal ms As Integer = 5000) As String
        Dim z As String = Nothing
        Dim ende As Date = Now.AddMilliseconds(ms)
        While Not Empfangen.TryTake(z, 5)
            If Now > ende Then Return Nothing
            Application.DoEvents()
        End While
        Return z
    End Function

    ''' <summary>The next line that the client sent, decrypted.</summary>
    Public Function Gesendet(Optional ByVal ms As Integer = 5000) As String
        Dim z As String = Roh(ms)
        Return If(z Is Nothing, Nothing, F.Funktionen.decrypt(z))
    End Function

    Public Sub Verwerfen()
        Application.DoEvents()
        Dim z As String = Nothing
        While Empfangen.TryTake(z)
        End While
    End Sub

    ''' <summary>Raises a control's event the way a user's action does, e.g. "OnDoubleClick".</summary>
    Public Sub Ausloesen(ByVal c As Control, ByVal methode As String, Optional ByVal e As EventArgs = Nothing)
        GetType(Control).GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub
End Module
