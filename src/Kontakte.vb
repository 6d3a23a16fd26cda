''' <summary>
''' Contacts window: main fills ListView1 (Name, Telefonnummer) from GETCONTACT; a double-click
''' dials the contact.
''' </summary>
Public Class Kontakte
    ''' <summary>
    ''' Offset of the cursor inside Label1 when a button went down, used to drag the window without
    ''' a jump.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' Stays None between presses, so only a held left button on Label1 moves the window.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None

    ''' <summary>
    ''' Label1 spans the form as a title bar, and Label2 sits at its right end as a close button
    ''' with the same height.
    ''' </summary>
    Private Sub Kontakte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Top = 2
        Label1.Left = 2
        Label1.Width = Me.Width - 6
        Label2.Top = Label1.Top
        Label2.Left = Me.Width - Label2.Width - 4
        Label2.Height = Label1.Height
    End Sub

    Private Sub OnMouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub

    Private Sub OnMouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        MouseButton = MouseButtons.None
    End Sub

    ''' <summary>
    ''' The window's corner follows the cursor minus the grab offset. Example: offset (40,10) and
    ''' cursor (500,300) put the window at Left 460, Top 290.
    ''' </summary>
    Private Sub OnMouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Select Case MouseButton
            Case MouseButtons.Left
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

    ''' <summary>
    ''' Hiding keeps the rows that main wrote into ListView1.
    ''' </summary>
    Private Sub CloseWindow()
        Me.Hide()
    End Sub

    Private Sub FensterObenDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterObenDockenToolStripMenuItem.Click
        ' Top 0 is the top edge of the screen coordinates, not of the working area.
        Me.Top = 0
    End Sub

    Private Sub FensterLinksDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterLinksDockenToolStripMenuItem.Click
        Me.Left = 0
    End Sub

    Private Sub FensterRechtsDockenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterRechtsDockenToolStripMenuItem.Click
        ' Example: with a working-area right edge of 1920 and a window width of 300, Left becomes
        ' 1620.
        Dim workingRectangle As Rectangle = SystemInformation.WorkingArea
        Me.Left = workingRectangle.Right - Me.Width
    End Sub

    Private Sub FensterUntenAusrichtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterUntenAusrichtenToolStripMenuItem.Click
        ' Example: with a working-area bottom of 1040 and a window height of 400, Top becomes 639,
        ' one pixel above the edge.
        Dim workingRectangle As Rectangle = SystemInformation.WorkingArea
        Me.Top = workingRectangle.Bottom - Me.Height - 1
    End Sub

    Private Sub FensterSchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterSchließenToolStripMenuItem.Click
        CloseWindow()
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' Column 1 is the Telefonnummer column. With nothing selected, Item(0) throws and the
        ' Catch makes the double-click do nothing, as in vermittlung.
        Try
            Dim nummer As String = ListView1.SelectedItems.Item(0).SubItems(1).Text
            ' An invalid number is dropped silently. The call goes from main.MyStandardDevice,
            ' which Einstellungen sets when a device is chosen.
            If Funktionen.IsValidNumber(nummer) = True Then
                Anruf.startquickcall(main.MyStandardDevice, nummer)
            End If
        Catch
        End Try
    End Sub
End Class
