''' <summary>
''' Update progress: Funktionen.versionupdate writes its three steps into Label3, Label4 and Label5.
''' </summary>
Public Class doupdate
    ''' <summary>
    ''' Cursor offset inside Label1 at button-down, kept so that dragging does not jump.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' Only a held left button lets OnMouseMove move the window.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None

    ''' <summary>
    ''' Label1 becomes the title bar and Label2 the close button at its right end.
    ''' </summary>
    Private Sub doupdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' The window's corner follows the cursor minus the grab offset.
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
    ''' Hiding leaves Label3, Label4 and Label5 as Funktionen.versionupdate wrote them.
    ''' </summary>
    Private Sub CloseWindow()
        Me.Hide()
    End Sub
End Class
