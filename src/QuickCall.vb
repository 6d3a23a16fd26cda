''' <summary>
''' A small form for starting a call: the user picks an entry in ListBox1, types a number into
''' TextBox1, and Button1 passes both to Anruf.startquickcall, then hides the form. Label1 is the
''' drag handle. MouseDown records the pressed button and grab offset, MouseMove repositions the
''' form while the left button is held, and MouseUp ends the drag. Label2 and a menu item only hide
''' the form, so the instance and its contents stay alive for the next showing. Other menu items
''' snap the form to edges of the working area, and every move is copied into two labels on
''' Einstellungen.
''' </summary>
Public Class QuickCall
    ''' <summary>
    ''' Grab offset within Label1, in Label1's client coordinates, captured on MouseDown and
    ''' subtracted from the screen cursor position while dragging.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' None means no drag is in progress, so MouseMove returns at once.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None
    Private Sub QuickCall_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Top = 2
        Label1.Left = 2
        ' Label1 spans the top strip, and Label2 is then placed at its right end with the same top
        ' and height.
        Label1.Width = Me.Width - 6
        Label2.Top = Label1.Top
        Label2.Left = Me.Width - Label2.Width - 4
        Label2.Height = Label1.Height
        ' Enter fires Button1 only while TextBox1_TextChanged has enabled it.
        Me.AcceptButton = Me.Button1
    End Sub

    Private Sub OnMouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown

        Me.MouseButton = e.Button
        Me.CurrentPosition.X = e.X
        Me.CurrentPosition.Y = e.Y

    End Sub
    Private Sub OnMouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp

        Me.MouseButton = MouseButtons.None

    End Sub
    Private Sub OnMouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove

        ' Buttons other than Left and None match no case, so dragging with them leaves the form in
        ' place.
        Select Case Me.MouseButton

            Case MouseButtons.Left

                ' Example: grabbed at (10,5) with the cursor now at screen (400,300), the form
                ' moves to Left 390 and Top 295.
                Me.Top = Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Windows.Forms.Cursor.Position.X - CurrentPosition.X

            Case MouseButtons.None

                Return

        End Select

    End Sub
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        CloseWindow()
    End Sub

    Private Sub Label2_MouseHover(sender As System.Object, e As System.EventArgs) Handles Label2.MouseHover
        Label2.Font = New Drawing.Font(Label2.Font, FontStyle.Bold)
    End Sub

    Private Sub Label2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Label2.MouseLeave
        Label2.Font = New Drawing.Font(Label2.Font, FontStyle.Regular)
    End Sub

    Private Sub CloseWindow()
        ' Hide rather than Close keeps the typed number and selected entry.
        Me.Hide()
    End Sub
    Private Sub FensterObenDockenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FensterObenDockenToolStripMenuItem.Click
        Me.Top = 0
    End Sub

    Private Sub FensterLinksDockenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FensterLinksDockenToolStripMenuItem.Click
        Me.Left = 0
    End Sub

    Private Sub FensterRechtsDockenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FensterRechtsDockenToolStripMenuItem.Click
        Dim screensize As Drawing.Rectangle = SystemInformation.WorkingArea
        ' WorkingArea excludes the taskbar, so the right edge lines up with the usable screen
        ' area.
        Me.Left = screensize.Right - Me.Width
    End Sub

    Private Sub FensterUntenAusrichtenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FensterUntenAusrichtenToolStripMenuItem.Click
        Dim screensize As Drawing.Rectangle = SystemInformation.WorkingArea
        Me.Top = screensize.Bottom - Me.Height - 1
    End Sub


    Private Sub FensterSchließenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FensterSchließenToolStripMenuItem.Click
        CloseWindow()
    End Sub

    Private Sub ListBox1_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        ' Label5 holds the chosen entry that TextBox1_TextChanged checks, and focusing the box
        ' lets the number be typed right away.
        Label5.Text = ListBox1.SelectedItem
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Button1 is enabled only for a valid number plus a chosen entry that is neither empty nor
        ' the "---" placeholder.
        If Funktionen.IsValidNumber(TextBox1.Text) And Label5.Text <> "" And Label5.Text <> "---" Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Anruf.startquickcall(Label5.Text, Funktionen.NumberTransformate(TextBox1.Text))

        Anruf.Show()
        ' Anruf stays above other windows while this form hides.
        Anruf.TopMost = True
        Me.Hide()
    End Sub

    Private Sub AnrufenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnrufenToolStripMenuItem.Click
        ' Acts only while Button1 is enabled.
        Button1.PerformClick()
    End Sub

    Private Sub QuickCall_LocationChanged(sender As System.Object, e As System.EventArgs) Handles Me.LocationChanged
        ' Mirrors each new position into Einstellungen on every move, including drag steps and
        ' snaps.
        Einstellungen.Label18.Text = Me.Left
        Einstellungen.Label19.Text = Me.Top
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        Me.Focus()
        Me.TopMost = True
    End Sub
End Class
