''' <summary>
''' Settings window. getconfig and saveconfig carry the settings to and from the server, in this
''' order after the user ID: double-click radio (4 to 8), TextBox1, update radio (1 or 2), hot key,
''' RadioButton11, RadioButton12, title back and fore colour, Left/Top of QuickCall, Anruf and Profile.
''' </summary>
Public Class Einstellungen
    ''' <summary>
    ''' Offset of the cursor inside Label1 at the moment a button went down, so dragging keeps the
    ''' window at the same spot under the cursor instead of jumping.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' The button held on Label1. It is None between presses, so OnMouseMove moves the window only
    ''' while the left button is held.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None

    ''' <summary>
    ''' Label1 becomes a title bar across the form with a 2-pixel margin, and Label2 becomes a close
    ''' button at its right end. Example: with form width 300 and Label2 width 20, Label1 spans 2 to
    ''' 296 and Label2 spans 276 to 296, so their right edges meet.
    ''' </summary>
    Private Sub Einstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
    ''' The new top-left corner is the cursor's screen position minus the grab offset. Example:
    ''' grabbed at (40,10) and cursor at (500,300) gives Left 460 and Top 290.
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
    ''' Hide keeps the form and its controls alive, and saveconfig reads those controls later.
    ''' </summary>
    Private Sub CloseWindow()
        Me.Hide()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Clearing the list on GETDEVICES leaves no selection; only a chosen device is sent.
        If ListBox1.SelectedIndex < 0 Then Return
        ' The selected device is stored in main and shown on QuickCall before the server is told,
        ' in the form command, user ID, device.
        Label5.Text = ListBox1.SelectedItem
        main.MyStandardDevice = Label5.Text
        QuickCall.Label5.Text = Label5.Text
        main.send("SETSTANDARDDEVICE|" & main.MyUserID & "|" & Label5.Text)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Deregistering first means registerhotkeys never runs while the earlier registration is
        ' still in place.
        main.deregisterhotkeys()
        main.registerhotkeys()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The dialog opens on the current title colour. Only on OK does Label1 change and
        ' SetWindowColors run, so Label1 holds the colour that saveconfig sends.
        ColorDialog1.Color = Label1.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Label1.BackColor = ColorDialog1.Color
            Funktionen.SetWindowColors()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ColorDialog1.Color = Label1.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Label1.ForeColor = ColorDialog1.Color
            Funktionen.SetWindowColors()
        End If
    End Sub

    ''' <summary>
    ''' Reads a GETCONFIG|uid|... line into the controls and moves the floating windows. A line
    ''' without the fields (first login) keeps the defaults.
    ''' </summary>
    Public Sub getconfig(ByVal config As String)
        ' Field 0 is the command and field 1 the user ID; fields 2 to 15 are the settings.
        ' Example: "GETCONFIG|7" gives UBound 1 and returns early.
        Dim configresults As Array = Split(config, "|")
        If UBound(configresults) < 15 Then Return

        ' Field 2 names the radio button, so "6" finds RadioButton6 in any nested container. A
        ' value with no matching control makes Find return an empty array, and (0) throws.
        CType(Controls.Find("RadioButton" & configresults(2), True)(0), RadioButton).Checked = True
        TextBox1.Text = configresults(3)
        ' Any value other than "1" selects RadioButton2, which matches saveconfig writing 1 or 2.
        RadioButton1.Checked = (configresults(4) = "1")
        RadioButton2.Checked = Not RadioButton1.Checked
        ComboBox1.Text = configresults(5)
        ' saveconfig writes these fields as "True" or "False" by concatenating the Boolean, and
        ' CBool reads that text back.
        RadioButton11.Checked = CBool(configresults(6))
        RadioButton9.Checked = Not RadioButton11.Checked
        RadioButton12.Checked = CBool(configresults(7))
        RadioButton10.Checked = Not RadioButton12.Checked
        Label1.BackColor = Funktionen.String2Color(configresults(8))
        Label1.ForeColor = Funktionen.String2Color(configresults(9))

        ' Each Location is set at once, since a window's LocationChanged writes both its labels.
        QuickCall.Location = New Point(configresults(10), configresults(11))
        ' Fields 12 and 13 position Anruf, and fields 14 and 15 position Profile, in Left, Top
        ' order.
        Anruf.Location = New Point(configresults(12), configresults(13))
        Profile.Location = New Point(configresults(14), configresults(15))
        ' This runs last, after Label1 has both colours from fields 8 and 9.
        Funktionen.SetWindowColors()
    End Sub

    Public Sub saveconfig()
        ' If no button from 4 to 8 is checked, 4 is sent. If several are checked, the highest
        ' index wins because the loop keeps the last match.
        Dim doppelklick As Integer = 4
        For i As Integer = 4 To 8
            If CType(Controls.Find("RadioButton" & i, True)(0), RadioButton).Checked Then doppelklick = i
        Next
        ' The order matches getconfig's indexes 2 to 15, and Label18 to Label23 supply fields 10
        ' to 15. A "|" inside TextBox1 or ComboBox1 adds a field and shifts every later index when
        ' getconfig reads the line.
        main.send("SETCONFIG|" & main.MyUserID & "|" & doppelklick & "|" & TextBox1.Text & "|" & IIf(RadioButton1.Checked, 1, 2) & "|" & ComboBox1.Text & "|" & RadioButton11.Checked & "|" & RadioButton12.Checked & "|" & Funktionen.Color2String(Label1.BackColor) & "|" & Funktionen.Color2String(Label1.ForeColor) & "|" & Label18.Text & "|" & Label19.Text & "|" & Label20.Text & "|" & Label21.Text & "|" & Label22.Text & "|" & Label23.Text)
    End Sub
End Class
