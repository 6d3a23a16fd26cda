''' <summary>
''' Contact list that is never shown; main and Anruf look up names by number in it.
''' </summary>
Public Class KontakteHidden

End Class
