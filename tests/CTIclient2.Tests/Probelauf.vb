' Try runs: starts the client behind the key check, as the tests do, for a person to use it with the
' stand-in server: CTIclient2.Tests.exe <user id> <port> [/ALLCALLS] [/ALLEVENTS] [/LOGFILE]. It does what main_Load does once the key
' check has passed, and nothing else.
Imports CTIclient2.My

Friend Module Probelauf
    <STAThread>
    Sub Main(ByVal args As String())
        Dim m = MyProject.Forms.main
        m.MyUserID = CInt(args(0))
        m.ServerIpAddress = "127.0.0.1"
        m.ServerPort = args(1)
        m.SeeAllCalls = args.Contains("/ALLCALLS")
        m.SeeAllEvents = args.Contains("/ALLEVENTS")
        m.LogFile = args.Contains("/LOGFILE")
        Dim handle = m.Handle
        MyProject.Forms.Funktionen.CTIClientOffline()
        MyProject.Forms.Funktionen.initfenster()
        m.startip()
        m.FireCommandsAtStartup.Interval = 1500
        m.FireCommandsAtStartup.Enabled = True
        m.CheckOnlineState.Interval = 3000
        m.CheckOnlineState.Enabled = True
        m.NotifyIcon2.Icon = Icon.FromHandle(DirectCast(m.ImageList1.Images(1), Bitmap).GetHicon)
        m.NotifyIcon1.Icon = Icon.FromHandle(DirectCast(m.ImageList1.Images(0), Bitmap).GetHicon)
        System.Windows.Forms.Application.Run()
    End Sub
End Module
