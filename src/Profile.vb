' A profile window whose header label drags it, whose close label hides it, and whose list and two
' picture buttons send profile commands through main.send. A press on Label1 stores the press
' offset and button, and each later move places the form so that offset stays under the cursor
' until mouse up clears the button. Choosing a list entry by double-click, PictureBox2 or a menu
' item sends SETPROFILE with the user ID and trimmed item text, while PictureBox1 and another menu
' item send DEACTIVATEPROFILE. Every move of the form is copied into two labels on Einstellungen.
Imports System.Windows.Forms

Public Class Profile
    ''' <summary>
    ''' Press offset inside Label1, in Label1's own client coordinates, read on every move while
    ''' dragging.
    ''' </summary>
    Dim CurrentPosition As System.Drawing.Point = New System.Drawing.Point
    ''' <summary>
    ''' Button held since the last press on Label1; None means no drag is under way.
    ''' </summary>
    Dim MouseButton As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.None

    ''' <summary>
    ''' Lays out the header so it follows the form's width: Label1 spans the top with a 2-pixel
    ''' margin and Label2 sits at the right end of the same row with the same height. For a width of
    ''' 203, Label1 is 197 wide and a 20-wide Label2 gets Left 179.
    ''' </summary>
    Private Sub Profile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Top = 2
        Label1.Left = 2
        Label1.Width = Me.Width - 6

        Label2.Top = Label1.Top
        Label2.Left = Me.Width - Label2.Width - 4
        Label2.Height = Label1.Height

        Label6.Left = 2
        Label6.Width = Me.Width - 6

        ListBox1.Left = 2
        ListBox1.Width = Me.Width - 6

    End Sub

    'Maus Events
    'Drag and Drop
    Private Sub OnMouseDown(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles Label1.MouseDown
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub OnMouseUp(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles Label1.MouseUp
        MouseButton = System.Windows.Forms.MouseButtons.None
    End Sub


    Private Sub OnMouseMove(ByVal Sender As Object, ByVal e As MouseEventArgs) Handles Label1.MouseMove
        ' Any button other than Left or None falls through with no action.
        Select Case MouseButton
            Case MouseButtons.Left
                ' Subtracting the stored offset keeps the grab point fixed under the cursor: a
                ' cursor at (500, 300) with offset (10, 5) puts the form at Left 490, Top 295.
                Me.Top = Cursor.Position.Y - CurrentPosition.Y
                Me.Left = Cursor.Position.X - CurrentPosition.X
            Case MouseButtons.None
                Return
        End Select
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        CloseWindow()

    End Sub

    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        ' Hover and leave swap the font between bold and regular as a highlight.
        Label2.Font = New Font(Label2.Font, FontStyle.Bold)
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.Font = New Font(Label2.Font, FontStyle.Regular)

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the form is not disposed and can be shown again with its list
    ''' intact.
    ''' </summary>
    Private Sub CloseWindow()
        Me.Hide()
    End Sub

    Private Sub PictureBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover
        ' Hover grows the icon from 20 to 24 pixels and shifts it one pixel up and left so it
        ' swells around nearly the same spot; MouseLeave restores the 20-pixel size and position.
        PictureBox1.Left = 176
        PictureBox1.Top = 31
        PictureBox1.Width = 24
        PictureBox1.Height = 24

    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Left = 177
        PictureBox1.Top = 32
        PictureBox1.Width = 20
        PictureBox1.Height = 20


    End Sub
    Private Sub PictureBox2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        ' Same hover enlargement as PictureBox1, one row lower.
        PictureBox2.Left = 176
        PictureBox2.Top = 68
        PictureBox2.Width = 24
        PictureBox2.Height = 24
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Left = 177
        PictureBox2.Top = 69
        PictureBox2.Width = 20
        PictureBox2.Height = 20
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        deactivateprofile()
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        setactiveprofile()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        setactiveprofile()
    End Sub
    Public Sub setactiveprofile()
        ' With no selection the index is -1 and nothing is sent.
        If ListBox1.SelectedIndex < 0 Then Return
        ' Pipe-separated message of command, user ID and the selected item with surrounding spaces
        ' trimmed, for example SETPROFILE|42|Work.
        main.send("SETPROFILE|" & main.MyUserID & "|" & ListBox1.Items.Item(ListBox1.SelectedIndex).trim)
    End Sub
    Public Sub deactivateprofile()
        ' Carries only the user ID, with no profile name.
        main.send("DEACTIVATEPROFILE|" & main.MyUserID)
    End Sub

    Private Sub FensterObenDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterObenDockenToolStripMenuItem.Click
        Me.Top = 0
    End Sub

    Private Sub FensterLinksDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterLinksDockenToolStripMenuItem.Click
        Me.Left = 0
    End Sub

    Private Sub FensterRechtsDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterRechtsDockenToolStripMenuItem.Click
        Dim rect As Rectangle = SystemInformation.WorkingArea
        ' Right 1920, Width 203 gives Left 1717.
        Me.Left = rect.Right - Me.Width
    End Sub

    Private Sub FensterUntenAusrichtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterUntenAusrichtenToolStripMenuItem.Click
        Dim rect As Rectangle = SystemInformation.WorkingArea
        ' Leaves one pixel above the working area's bottom: Bottom 1040, Height 200 gives Top 839.
        Me.Top = rect.Bottom - Me.Height - 1
    End Sub

    Private Sub FensterSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterSchließenToolStripMenuItem.Click
        CloseWindow()

    End Sub

    Private Sub AnrufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnrufenToolStripMenuItem.Click
        deactivateprofile()

    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        setactiveprofile()
    End Sub

    Private Sub Profile_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' Writes the new Left and Top as text on every location change, including each step of a
        ' drag.
        Einstellungen.Label22.Text = Me.Left
        Einstellungen.Label23.Text = Me.Top
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the header also keeps the form above other windows from then on; nothing in
        ' this class sets TopMost back to False.
        Me.Focus()
        Me.TopMost = True


    End Sub
End Class
