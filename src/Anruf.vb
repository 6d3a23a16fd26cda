''' <summary>
''' Call window that shows the calling and called number, the elapsed call time, and commands to end
''' the call, move it or hide it. startquickcall resets the window, shows it and sends a QUICKCALL
''' message. Label9 holds the call ID. Its TextChanged handler starts or stops the Gespraechsdauer
''' timer and the end button, and each timer tick rebuilds the duration from the start time stored
''' in Label10. Dragging by Label1 and the dock menu items move the form, and every move is copied
''' into the Einstellungen labels.
''' </summary>
Public Class Anruf
    Private CurrentPosition As New Point
    Private MouseButton As MouseButtons = MouseButtons.None

    Private Sub Anruf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Top = 2
        Label1.Left = 2
        ' Stretches the title label across the form, leaving a small margin on each side.
        Label1.Width = Me.Width - 6
        Label2.Top = Label1.Top
        ' Right-aligns the close label with a 4-pixel margin. For example, with a form width of
        ' 300 and a label width of 20, Left is 276.
        Label2.Left = Me.Width - Label2.Width - 4
        Label2.Height = Label1.Height
        Label10.Text = Now()
    End Sub

    Private Sub OnMouseDown(ByVal Sender As Object, _
                            ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        MouseButton = e.Button
        ' Stores the grab offset inside Label1, so the drag keeps that point under the cursor.
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub OnMouseUp(ByVal Sender As Object, _
                            ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        MouseButton = MouseButtons.None
    End Sub

    Private Sub OnMouseMove(ByVal Sender As Object, _
                            ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Select Case MouseButton
            Case MouseButtons.Left
                ' Moves the form only while the left button is held. Pressing at (10,5) with the
                ' cursor at screen (500,300) puts the form at Left 490, Top 295.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
        End Select


    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        CloseWindow()
    End Sub

    Private Sub Label2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        Label2.Font = New Font(Label2.Font, FontStyle.Bold)
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.Font = New Font(Label2.Font, FontStyle.Regular)
    End Sub


    Private Sub CloseWindow()
        ' Hides the form instead of closing it, so the same instance can be reused by
        ' startquickcall.
        Me.Hide()
    End Sub

    Private Sub FensterObenDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterObenDockenToolStripMenuItem.Click
        Me.Top = 0
    End Sub

    Private Sub FensterLinksDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterLinksDockenToolStripMenuItem.Click
        Me.Left = 0
    End Sub

    Private Sub FensterRechtsDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterRechtsDockenToolStripMenuItem.Click
        Dim workingRectangle As Rectangle = SystemInformation.WorkingArea
        Me.Left = workingRectangle.Right - Me.Width


    End Sub

    Private Sub FensterUntenAusrichtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterUntenAusrichtenToolStripMenuItem.Click
        Dim workingRectangle As Rectangle = SystemInformation.WorkingArea
        ' Places the form one pixel above the bottom of the work area. With a bottom of 1040 and a
        ' height of 200, Top is 840.
        Me.Top = workingRectangle.Bottom - Me.Height - 1
    End Sub

    Private Sub FensterSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterSchließenToolStripMenuItem.Click
        CloseWindow()
    End Sub


    Public Sub startquickcall(ByVal vonnummer As String, ByVal zunummer As String)
        Dim kontaktename As String = ""
        ' Zielummer in Kontakteliste suchen und dann Kontaktname und Nummer ausgeben.
        Try
            For cli As Integer = 0 To KontakteHidden.ListView1.Items.Count - 1
                ' Uses the first item whose second column exactly equals the called number. If an
                ' exception occurs, the lookup is abandoned and the name stays empty.
                If KontakteHidden.ListView1.Items(cli).SubItems(1).Text = zunummer Then
                    kontaktename = KontakteHidden.ListView1.Items(cli).Text
                    Exit For
                End If
            Next
        Catch
        End Try


        Label4.Text = vonnummer
        Label6.Text = zunummer

        If kontaktename <> "" Then
            Label6.Text = Label6.Text & " (" & kontaktename & ")"

        End If
        ' Resets the call ID. The TextChanged handler only runs if the value actually changes from
        ' a nonzero ID.
        Label9.Text = "0"

        Label10.Text = Now()
        Label8.Text = "00:00:00"
        Me.Show()
        Me.TopMost = True

        ' Start Call
        ' Pipe-separated message: command, user ID, calling number, called number.
        main.send("QUICKCALL|" & main.MyUserID & "|" & vonnummer & "|" & zunummer)
    End Sub

    Private Sub Gespraechsdauer_Tick(sender As Object, e As EventArgs) Handles Gespraechsdauer.Tick
        ' Parses the start time back from Label10's text, so the label must still hold a date
        ' string. Seventy-five elapsed seconds yields sek = 75.
        Dim sek As Integer = CInt(DateDiff("s", Label10.Text, Now()))
        Label8.Text = Funktionen.SecToTime(sek, 0, 0, 0)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The ID must be sent before Label9 is reset, or "0" would be sent instead.
        main.send("ENDCALL|" & Label9.Text)
        Gespraechsdauer.Enabled = False
        Label9.Text = "0"
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Label9 holds the call ID; "0" means no call, which disables the end button and stops the
    ''' duration count.
    ''' </summary>
    Private Sub Label9_TextChanged(sender As Object, e As EventArgs) Handles Label9.TextChanged
        If Label9.Text <> "0" Then
            Button1.Enabled = True
            ' Restarts the duration from the moment the call ID arrives, not from when
            ' startquickcall was called.
            Label10.Text = Now()
            Gespraechsdauer.Enabled = True

            Gespraechsdauer.Interval = 1000
        Else
            Label10.Text = Now()
            Gespraechsdauer.Enabled = False
            Button1.Enabled = False
        End If
    End Sub

    Private Sub AnrufenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnrufenToolStripMenuItem.Click
        ' Acts only while Button1 is enabled.
        Button1.PerformClick()
    End Sub

    Private Sub Anruf_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        ' Runs on every move, including each step of a drag and each dock command.
        Einstellungen.Label20.Text = Me.Left
        Einstellungen.Label21.Text = Me.Top
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Setze den Focus auf diese Form, um die Live Anruf Form auch im Vordergrund zu sehen
        Me.Focus()
        Me.TopMost = True

    End Sub
End Class
