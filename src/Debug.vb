''' <summary>
''' Event log window: main adds every message to and from the server while it runs with /ALLEVENTS.
''' </summary>
Public Class Debug

End Class
