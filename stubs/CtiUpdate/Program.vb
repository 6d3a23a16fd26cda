' Stand-in for the maker's updater, which the client downloads as CTIUPDATE.exe and starts before it
' ends. The real one replaces the client; this one only notes that it ran, in CtiUpdate.log beside
' itself, and ends.
Imports System.IO

Module Program
    Sub Main(ByVal args As String())
        ' The client starts it by a Windows path ("folder\CTIUPDATE.exe"), which Mono keeps as it is.
        Dim ordner As String = Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\", "/"))
        File.AppendAllText(Path.Combine(ordner, "CtiUpdate.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " updater started in " & ordner & Environment.NewLine)
    End Sub
End Module
