''' <summary>
''' Shows a list of people in ten columns, loaded from a web page as one pipe-separated text each
''' time the list is filled or searched. Button1 lists every record. suche runs from Button2 or from
''' Enter in TextBox1 and keeps only the records where some field contains the search text. Both
''' paths colour absent or in-meeting entries dark red and write the totals into Label4 and Label6.
''' Label3 works as a drag bar for the form and Label2 as a close control that hides it.
''' Double-clicking a row hands its number either to a direct call or to the QuickCall form,
''' depending on a setting in Einstellungen.
''' </summary>
Public Class vermittlung

    ''' <summary>
    ''' Offset of the mouse inside Label3 when a button went down. It is subtracted from the
    ''' cursor's screen position while dragging, so the grabbed point stays under the pointer.
    ''' </summary>
    Private CurrentPosition As New Point
    ''' <summary>
    ''' Button currently held over Label3. Only Left moves the form, and None, which is set on
    ''' release, stops the dragging.
    ''' </summary>
    Private MouseButton As MouseButtons = MouseButtons.None

    Private Sub vermittlung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Screen Höhe und Breite ermitteln
        ' ...........................................
        Dim WorkingArea As Rectangle = SystemInformation.WorkingArea

        ' Fixed placement near the top-left corner, 1100 pixels wide. The label and list widths
        ' below are derived from Me.Width, so they must be set after it.
        Me.Left = 10
        Me.Top = 10
        Me.Width = 1100

        Label3.Top = 2
        Label3.Left = 2
        Label3.Width = (Me.Width - 6)

        Label2.Top = Label3.Top
        ' Right-aligns the close label with a 4-pixel margin. For example, a label 30 pixels wide
        ' sits at 1100 - 30 - 4 = 1066.
        Label2.Left = (Me.Width - Label2.Width - 4)
        Label2.Height = Label3.Height


        ListView1.Left = 2
        ListView1.Width = (Me.Width - 6)

        TextBox1.Focus()

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Clearing first makes a reload replace the rows instead of appending to them.
        ListView1.Items.Clear()


        Dim Datein As String = ""
        Datein = Funktionen.DownloadWebpage("http://www.telefonliste.example/redmail/vermittlung.asp")
        ' The downloaded text is a flat run of fields, and every ten consecutive parts form one
        ' record.
        Dim Splitter As Array = Split(Datein, "|")

        Dim i2 As Integer = 0
        Dim i3 As Integer

        Dim status As String = ""
        Dim nichterreichbar As Integer = 0

        ' Steps through whole records. For example, 31 parts (UBound 30) give i3 = 0, 10 and 20,
        ' so three rows are built from parts 0 to 29.
        For i3 = 0 To UBound(Splitter) - 10 Step 10


            'y liste anfügen
            ListView1.Items.Add(Splitter(i3))
            ' i2 counts the rows added so far, so it is the index of the item that was just added.
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 1))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 2))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 3))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 4))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 5))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 6))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 7))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 8))
            ListView1.Items(i2).SubItems.Add(Splitter(i3 + 9))

            'einfärben - abwesenheit
            status = (ListView1.Items(i2).SubItems.Item(4).Text.ToUpper)

            ' Field 4 of each record is the status. It is upper-cased before comparing, so any
            ' casing of these two words marks the row as unreachable.
            If status = "ABWESEND" Or status = "BESPRECHUNG" Then
                ListView1.Items(i2).ForeColor = Color.DarkRed
                nichterreichbar = nichterreichbar + 1
            End If

            i2 = i2 + 1
        Next

        ' A width of -1 sizes the first column to its longest entry, and -2 sizes the other
        ' columns to fit both header and content.
        ListView1.Columns(0).Width = -1
        ListView1.Columns(1).Width = -2
        ListView1.Columns(2).Width = -2
        ListView1.Columns(3).Width = -2
        ListView1.Columns(4).Width = -2
        ListView1.Columns(5).Width = -2
        ListView1.Columns(6).Width = -2
        ListView1.Columns(7).Width = -2
        ListView1.Columns(8).Width = -2
        ListView1.Columns(9).Width = -2

        ' Shows the number of rows listed and how many of them are unreachable. Both Integers
        ' become text by implicit conversion.
        Label4.Text = i2
        Label6.Text = nichterreichbar
        TextBox1.Focus()
    End Sub


    Private Sub OnMouseDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseDown

        Me.MouseButton = e.Button
        Me.CurrentPosition.X = e.X
        Me.CurrentPosition.Y = e.Y

    End Sub

    Private Sub OnMouseUp(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseUp

        Me.MouseButton = MouseButtons.None

    End Sub

    Private Sub OnMouseMove(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove

        Select Case Me.MouseButton

            Case MouseButtons.Left
                ' The cursor's screen position minus the stored offset gives the new form
                ' position. Buttons other than Left and None fall through and do nothing.
                Me.Top = Cursor.Position.Y - Me.CurrentPosition.Y
                Me.Left = Cursor.Position.X - Me.CurrentPosition.X


            Case MouseButtons.None
                Exit Sub
        End Select

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        CloseWindow()
    End Sub

    Private Sub Label2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        ' Building the new Font from the existing one keeps its family and size and changes only
        ' the style. MouseLeave switches it back to Regular.
        Label2.Font = New Font(Label2.Font, FontStyle.Bold)
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.Font = New Font(Label2.Font, FontStyle.Regular)
    End Sub

    Private Sub CloseWindow()
        ' Hiding keeps the form instance and its rows, so showing it again shows the last results.
        Me.Hide()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter in the search box runs the same search as Button2.
        If e.KeyCode = Keys.Enter Then
            suche()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call suche()
    End Sub

    ' Interne Suchfunktion!
    Public Sub suche()

        ' Every search downloads the list again rather than filtering the rows already shown.
        ListView1.Items.Clear()

        Dim Datein As String = ""
        Datein = Funktionen.DownloadWebpage("http://www.telefonliste.example/redmail/vermittlung.asp")
        Dim Splitter As Array = Split(Datein, "|")

        Dim i2 As Integer = 0
        Dim i3 As Integer

        Dim status As String = ""
        Dim nichterreichbar As Integer = 0

        For i3 = 0 To UBound(Splitter) - 10 Step 10


            ' A record matches when any of its ten fields contains the search text, ignoring case.
            ' An empty search text matches every record, because Contains of an empty string is
            ' true.
            If Splitter(i3).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 1).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 2).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 3).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 4).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 5).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 6).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 7).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 8).ToUpper.Contains(TextBox1.Text.ToUpper) Or Splitter(i3 + 9).ToUpper.Contains(TextBox1.Text.ToUpper) Then

                'y liste anfügen
                ListView1.Items.Add(Splitter(i3))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 1))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 2))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 3))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 4))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 5))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 6))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 7))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 8))
                ListView1.Items(i2).SubItems.Add(Splitter(i3 + 9))

                'einfärben - abwesenheit
                status = (ListView1.Items(i2).SubItems.Item(4).Text.ToUpper)

                If status = "ABWESEND" Or status = "BESPRECHUNG" Then
                    ListView1.Items(i2).ForeColor = Color.DarkRed
                    nichterreichbar = nichterreichbar + 1
                End If

                ' Incremented only for matching records, so it stays equal to the number of rows
                ' added.
                i2 = i2 + 1
            End If
        Next

        ListView1.Columns(0).Width = -1
        ListView1.Columns(1).Width = -2
        ListView1.Columns(2).Width = -2
        ListView1.Columns(3).Width = -2
        ListView1.Columns(4).Width = -2
        ListView1.Columns(5).Width = -2
        ListView1.Columns(6).Width = -2
        ListView1.Columns(7).Width = -2
        ListView1.Columns(8).Width = -2
        ListView1.Columns(9).Width = -2

        Label4.Text = i2
        Label6.Text = nichterreichbar
        TextBox1.Focus()
    End Sub


    Private Sub ListView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick

        ' Quick Call starten
        If Einstellungen.RadioButton12.Checked = True Then

            Try
                ' Field 3 of the record is used as the phone number. With nothing selected,
                ' Item(0) throws and the empty Catch ends the handler without a call.
                Dim nummer As String = ListView1.SelectedItems.Item(0).SubItems(3).Text

                ' A call on the default device from main starts only for numbers that pass
                ' IsValidNumber.
                If Funktionen.IsValidNumber(nummer) = True Then
                    Anruf.startquickcall(main.MyStandardDevice, nummer)
                End If

            Catch
            End Try
        Else
            ' Quick Call + Anrufmanager

            Try
                Dim nummer As String = ListView1.SelectedItems.Item(0).SubItems(3).Text
                ' With the other setting, the number is placed in the QuickCall form, which is
                ' brought to the front with its text box focused, and the call is left to that
                ' form.
                QuickCall.TextBox1.Text = nummer
                QuickCall.Show()
                QuickCall.TopMost = True
                QuickCall.TextBox1.Focus()
            Catch ex As Exception
            End Try

        End If

    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub
End Class
