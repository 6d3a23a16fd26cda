''' <summary>
''' Dialog for entering a key: each edit re-checks the text with Funktionen.IsValidKey, enabling
''' Button1 and swapping the status icon, and Button1 saves the key and closes the dialog. Dragging
''' Label1 moves the window, using the grab offset stored on mouse down and cleared on mouse up,
''' while Label2 or Button2 ends the whole program.
''' </summary>
Public Class SchluesselEingabe
    ''' <summary>
    ''' Cursor offset inside Label1 at mouse down, kept so the window moves with the cursor.
    ''' </summary>
    Private CurrentPosition As New Point()
    ''' <summary>
    ''' None between drags, so mouse moves without a press do nothing.
    ''' </summary>
    Private MouseButton As System.Windows.Forms.MouseButtons = System.Windows.Forms.MouseButtons.None


    Private Sub SchluesselEingabe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.Top = 2
        Me.Label1.Left = 2
        Me.Label1.Width = Me.Width - 6

        Me.Label2.Top = Me.Label1.Top
        ' Pins Label2 to the right edge, e.g. a 300-wide form and 20-wide label give Left 276.
        Me.Label2.Left = Me.Width - Me.Label2.Width - 4
        Me.Label2.Height = Me.Label1.Height

        ' Starts disabled with the invalid icon, matching the Else branch of TextChanged, because
        ' the box starts without a valid key.
        Me.Button1.Enabled = False

        Me.PictureBox1.Image = main.ImageList1.Images(3)

        Me.TextBox1.Focus()
        Me.TopMost = True

    End Sub
    Private Sub OnMouseDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        Me.MouseButton = e.Button
        CurrentPosition.X = e.X
        CurrentPosition.Y = e.Y
    End Sub
    Private Sub OnMouseUp(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        Me.MouseButton = System.Windows.Forms.MouseButtons.None
    End Sub
    Private Sub OnMouseMove(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Select Case MouseButton
            Case System.Windows.Forms.MouseButtons.Left
                ' Example: cursor at screen (500, 300) grabbed at offset (40, 10) gives Top 290,
                ' Left 460.
                Me.Top = System.Windows.Forms.Cursor.Position.Y - CurrentPosition.Y
                Me.Left = System.Windows.Forms.Cursor.Position.X - CurrentPosition.X
            Case System.Windows.Forms.MouseButtons.None
            Case Else
        End Select
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        CloseWindow()
    End Sub

    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        Me.Label2.Font = New System.Drawing.Font(Me.Label2.Font, FontStyle.Bold)
    End Sub
    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Me.Label2.Font = New System.Drawing.Font(Me.Label2.Font, FontStyle.Regular)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CloseWindow()
    End Sub
    ''' <summary>
    ''' End stops the whole program at once, not only this dialog.
    ''' </summary>
    Private Sub CloseWindow()
        End
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Funktionen.IsValidKey(Me.TextBox1.Text) Then
            Me.Button1.Enabled = True
            Me.PictureBox1.Image = main.ImageList1.Images(2)
        Else
            Me.Button1.Enabled = False
            Me.PictureBox1.Image = main.ImageList1.Images(3)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only reachable while Button1 is enabled, that is, after the current text passed the
        ' check.
        Funktionen.WriteKeyToFile(TextBox1.Text)
        Me.Close()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Focus()
        Me.TopMost = True
    End Sub
End Class
