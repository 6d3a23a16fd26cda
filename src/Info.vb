''' <summary>
''' A notification window that slides in from just past the right edge of the screen's working area,
''' then either stays until closed or waits and fades out. showinfo sets the text and starts a chain
''' of three timers: FensterEin moves the window left, FensterZeigen waits main.ShowWindowSeconds,
''' and FensterAus lowers opacity until the window hides. Button1's visibility is the shared flag
''' that decides whether the chain stops once the window has slid in. Clicks on the form or its
''' labels stop the wait and the fade, and set that flag.
''' </summary>
Public Class Info
    Private CurrentPosition As New Point
    Private MouseButton As MouseButtons = MouseButtons.None
    Public Declare Auto Function GetActiveWindow Lib "user32" () As Integer
    Public Declare Auto Function SetActiveWindow Lib "user32" (ByVal hwnd As Integer) As Integer

    Private Sub Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting 5 pixels past the working area keeps the window off-screen until FensterEin
        ' slides it in.
        Me.Left = SystemInformation.WorkingArea.Right + 5
        Me.Top = 30
        Label1.Top = 2
        Label1.Left = 2
        Label1.Width = Me.Width - 6
        Label2.Top = Label1.Top
        ' Label2 sits in the top-right corner with a 4 pixel margin; clicking it calls
        ' CloseWindow.
        Label2.Left = Me.Width - Label2.Width - 4
        Label2.Height = Label1.Height
    End Sub


    Public Sub showinfo(ByVal message As String, ByVal fadeout As Boolean)
        Dim x As Integer
        ' Resetting the position on every call makes a repeated message slide in again from
        ' off-screen.
        Me.Left = SystemInformation.WorkingArea.Right + 5
        Me.Opacity = main.MaxOpacity
        Label3.Text = message

        Button1.Visible = False

        ' Das Fenster anzeigen, ohne die aktive Anwendung zu unterbrechen
        x = GetActiveWindow()
        Me.Show()
        SetActiveWindow(x)
        FensterZeigen.Enabled = False
        FensterAus.Enabled = False
        ' Wir lassen das Fenster // einblenden //
        FensterEin.Interval = 1
        FensterEin.Enabled = True

        ' Setting the flag after enabling FensterEin still works, because a Forms timer ticks on
        ' the UI thread only after this method returns.
        If fadeout Then
            Button1.Visible = False
        Else
            Button1.Visible = True
        End If

    End Sub

    Private Sub FensterEin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterEin.Tick

        Dim rechterRand As Integer
        rechterRand = SystemInformation.WorkingArea.Right
        Me.Left = Me.Left - 10
        Me.Refresh()
        ' Example: with the working area's right edge at 1920 and a width of 300, the window
        ' starts at 1925 and stops after 31 ticks, at 1615, the first value at or below 1620.
        If Me.Left <= rechterRand - Me.Width Then

            If Button1.Visible = True Then
                FensterEin.Enabled = False
            Else
                ' Fadeout (Nothing happend)
                'The timer must be enabled to activate the next event
                FensterZeigen.Interval = main.ShowWindowSeconds * 1000
                FensterZeigen.Enabled = True
                FensterEin.Enabled = False
            End If
        End If

    End Sub
    Private Sub FensterZeigen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterZeigen.Tick
        FensterZeigen.Enabled = False
        FensterAus.Interval = 5
        'Enabling the next event
        FensterAus.Enabled = True

    End Sub

    Private Sub FensterAus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterAus.Tick
        'Decrease the transparency and check for the limit value
        Me.Opacity = Me.Opacity - 0.05
        ' Starting from an opacity of 1.0, about 20 ticks of 5 ms each bring the window to zero.
        If Me.Opacity <= 0 Then
            ' When the limit value is reached, close the window and disable the timer
            FensterAus.Enabled = False
            Me.Hide()
            Me.Opacity = main.MaxOpacity
            'Inform - The Transparency is restored
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        CloseWindow()
    End Sub
    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        Label2.Font = New Font(Label2.Font, FontStyle.Bold)
    End Sub
    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.Font = New Font(Label2.Font, FontStyle.Regular)
    End Sub

    Private Sub CloseWindow()
        FensterAus.Enabled = False
        FensterZeigen.Enabled = False
        FensterEin.Enabled = False
        ' Opacity is left at zero here; showinfo restores main.MaxOpacity before the next showing.
        Me.Opacity = 0
        Me.Hide()
    End Sub



    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        CloseWindow()
    End Sub

    Private Sub Info_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        DoNotHideWindowOnKlick()
    End Sub

    Private Sub Info_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        DoNotHideWindowOnKlick()
    End Sub

    ''' <summary>
    ''' This does not stop FensterEin. Because Button1 is now visible, a slide-in still in progress
    ''' ends without starting the wait.
    ''' </summary>
    Public Sub DoNotHideWindowOnKlick()
        FensterZeigen.Enabled = False
        FensterAus.Enabled = False
        Me.Opacity = main.MaxOpacity
        Button1.Visible = True
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        DoNotHideWindowOnKlick()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Focus()
        ' TopMost keeps the window above other windows after this click.
        Me.TopMost = True
        DoNotHideWindowOnKlick()
    End Sub
End Class
