''' <summary>
''' Incoming call pop-up. Hidden means Opacity 0: main's tray click tests that to show the last call
''' again.
''' </summary>
Public Class IncomingCall
    Private CurrentPosition As New Point
    Private MouseButton As MouseButtons = MouseButtons.None

    Private Sub IncomingCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Sub CloseWindow()
        FensterZeigen.Enabled = False
        FensterAus.Enabled = False
        Me.Opacity = 0
        Me.Hide()
    End Sub

    ' The pop-up must not take the focus from the application the user is working in.
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' With neu True the labels take the new call and the window fades out after
    ''' main.ShowWindowSeconds; with neu False the last call is shown as it stands until closed.
    ''' geraet is passed empty by both callers and not shown.
    ''' </summary>
    Public Sub showincomingcall(ByVal nummer As String, ByVal name As String, ByVal ziel As String, ByVal geraet As String, ByVal leitung As String, ByVal zeit As String, ByVal neu As Boolean)
        FensterZeigen.Enabled = False
        FensterAus.Enabled = False
        If neu Then
            Label7.Text = nummer & " " & name
            Label8.Text = ziel
            Label9.Text = leitung
            Label10.Text = zeit
            FensterZeigen.Interval = main.ShowWindowSeconds * 1000
            FensterZeigen.Enabled = True
        End If
        ' Bottom right of the working area, placed anew each time like Info.
        Me.Left = SystemInformation.WorkingArea.Right - Me.Width
        Me.Top = SystemInformation.WorkingArea.Bottom - Me.Height
        Me.Opacity = main.MaxOpacity
        Me.Show()
    End Sub

    Private Sub FensterZeigen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterZeigen.Tick
        FensterZeigen.Enabled = False
        FensterAus.Interval = 5
        FensterAus.Enabled = True
    End Sub

    Private Sub FensterAus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FensterAus.Tick
        Me.Opacity = Me.Opacity - 0.05
        If Me.Opacity <= 0 Then
            CloseWindow()
        End If
    End Sub
End Class
