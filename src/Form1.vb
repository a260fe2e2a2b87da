Imports System.IO
Imports System.Text
Imports System.Web

Public Class Form1


    ''' <summary>
    ''' Closing flag read by Form1_FormClosing. While it is False a close request only hides the
    ''' form to the tray. The duplicate-instance check and both exit paths set it to True first, so
    ''' the close really ends the form.
    ''' </summary>
    Dim doclose As Boolean = False
    ''' <summary>
    ''' When True, Load puts a sample sentence into TextBox1. Setting Text raises TextChanged, so
    ''' TextBox2 is filled at startup too.
    ''' </summary>
    Private isdebugmode As Boolean = False

    ''' <summary>
    ''' Modifiers must equal Control exactly, so Ctrl+Shift+C matches neither branch. Here these
    ''' keys only show a message.
    ''' </summary>
    Private Sub Form1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.C AndAlso e.Modifiers() = Keys.Control Then
            MsgBox("CTRL + C Pressed !")
        End If
        If e.KeyCode = Keys.V AndAlso e.Modifiers() = Keys.Control Then
            MsgBox("CTRL + V Pressed !")
        End If

    End Sub

    ''' <summary>
    ''' Load runs the duplicate-instance check, tray setup, corner placement, about text and the
    ''' what's-new file in that order. It picks the first item in both combo boxes last.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If (AlreadyRunning()) Then
            MessageBox.Show("Another instance is already running.", "Already Running", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The flag is set before Close so that FormClosing lets the close go through instead
            ' of cancelling it and hiding to the tray.
            doclose = True
            Me.Close()
        End If
        Me.NotifyIcon1.Icon = Me.Icon
        ' The tray icon stays hidden while the window is on screen. Every path that hides the form
        ' shows it, and every restore path hides it again.
        Me.NotifyIcon1.Visible = False
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1

        setup_look_n_feel()

        Dim boxcontent As String

        boxcontent = ""
        boxcontent += "Quick Danish Letters version 1.9" & vbCrLf & vbCrLf
        boxcontent += "This is just a small app to help out with Danis letters when doind text" & vbCrLf
        boxcontent += "The text written will automatic replace aa, oe, ae lower and uppercase with the correct letters." & vbCrLf & vbCrLf
        boxcontent += "Written by Alex Sample" & vbCrLf
        abouttext.Text = boxcontent

        Dim whatsnewline As String
        Dim whats_new As String
        whatsnewline = ""
        whats_new = ""
        ' The file is looked for next to the executable, not in the current working directory.
        Dim path As String = AppDomain.CurrentDomain.BaseDirectory() & "whatsnew.txt"

        If File.Exists(path) Then
            Dim whatsnewsr As StreamReader = New StreamReader(path)
            ' Peek returns -1 at end of stream. Each line is added back with a CRLF, so the box
            ' text ends with a line break, and an empty file gives "".
            While whatsnewsr.Peek() <> -1
                whatsnewline = whatsnewsr.ReadLine()
                whats_new = whats_new & whatsnewline & vbCrLf
            End While
            whatsnewsr.Close()
            whatsnewbox.Text = whats_new
        Else
            whatsnewbox.Text = "whatsnew.txt file not found"
        End If

        ' Setting SelectedIndex raises SelectedIndexChanged. enctype is set first while encodedo
        ' still has no selection, which is why those handlers check both indices.
        enctype.SelectedIndex = 0
        encodedo.SelectedIndex = 0

        If isdebugmode = True Then
            Me.TextBox1.Text = "æslet drak en øl og gik over åen"
        End If

    End Sub

    Private Sub Form1_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' A minimize hides the form from the taskbar and shows the tray icon. The window comes
        ' back through the icon's double-click or the Open menu item.
        If (Me.WindowState = FormWindowState.Minimized) Then
            Me.WindowState = FormWindowState.Minimized
            Me.NotifyIcon1.Visible = True
            Me.Hide()
        End If
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unless doclose is True, the close is cancelled and the form is hidden to the tray. The
        ' window's close button therefore never ends the program.
        If doclose = True Then
            e.Cancel = False
        Else
            WindowState = FormWindowState.Minimized
            Visible = False
            NotifyIcon1.Visible = True
            e.Cancel = True
        End If
    End Sub

    Private Sub but_copy_Click(sender As Object, e As EventArgs) Handles but_copy.Click

        ' Records the current output in the ListView1 history and puts it on the clipboard, then
        ' hides to the tray. An empty output copies nothing and only shows a message.
        If TextBox2.Text <> "" Then
            ListView1.Items.Add(TextBox2.Text)
            Clipboard.SetText(TextBox2.Text)
            WindowState = FormWindowState.Minimized
            Visible = False
            NotifyIcon1.Visible = True
        Else
            MsgBox("No text in cliboard!")
        End If

    End Sub

    Private Sub but_paste_Click(sender As Object, e As EventArgs) Handles but_paste.Click
        ' Replacing TextBox1.Text raises TextChanged, so TextBox2 is recomputed from the pasted
        ' text. The caret is then put at the start with nothing selected.
        If Clipboard.GetText() <> "" Then
            TextBox1.Text = Clipboard.GetText()
            TextBox1.Focus()
            TextBox1.SelectionStart = 0
            TextBox1.SelectionLength = 0
        Else
            MsgBox("No text in written!")
        End If
    End Sub

    Private Sub but_exit_Click(sender As System.Object, e As System.EventArgs) Handles but_exit.Click
        ' doclose is set before Application.Exit so the FormClosing it raises is not cancelled.
        ' The icon is disposed so it does not stay behind in the tray.
        If MsgBox("Are you sure want to exit?", vbYesNo, "Exit?") = vbYes Then
            doclose = True
            Me.NotifyIcon1.Dispose()
            Application.Exit()
        End If
    End Sub

    Private Sub but_quit_Click(sender As System.Object, e As System.EventArgs) Handles but_quit.Click
        ' Only hides to the tray; the process keeps running.
        WindowState = FormWindowState.Minimized
        Visible = False
        NotifyIcon1.Visible = True
    End Sub

    Private Sub but_clear_Click(sender As System.Object, e As System.EventArgs) Handles but_clear.Click
        ' Clearing TextBox1 raises TextChanged, which recomputes TextBox2 from the empty input
        ' before TextBox2 is cleared as well.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Ctrl+A reaches KeyPress as the control character with code 1. Marking it handled stops
        ' the textbox from processing the keystroke further after everything is selected.
        If e.KeyChar = Convert.ToChar(1) Then
            CType(sender, TextBox).SelectAll()
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp

        ' This runs on key release, after the textbox has handled Ctrl+C itself. The clipboard
        ' therefore ends up holding TextBox2's converted text, and the form then hides to the
        ' tray.
        If e.KeyCode = Keys.C AndAlso e.Modifiers() = Keys.Control Then
            If TextBox2.Text <> "" Then
                ListView1.Items.Add(TextBox2.Text)
                Clipboard.SetText(TextBox2.Text)
                WindowState = FormWindowState.Minimized
                Visible = False
                NotifyIcon1.Visible = True

            Else
                MsgBox("No text in cliboard!")
            End If
        End If
        If e.KeyCode = Keys.V AndAlso e.Modifiers() = Keys.Control Then
        End If


    End Sub

    Private Sub TextBox1_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Every edit recomputes the whole of TextBox2 from TextBox1 with the current combo
        ' selections. The caret position is saved first and put back afterwards with a zero-length
        ' selection.
        Dim cursorpos As Integer = TextBox1.SelectionStart
        TextBox2.Text = EncDec(TextBox1.Text, enctype.SelectedItem.ToString.ToLower, encodedo.SelectedItem.ToString.ToLower)

        If cursorpos > 0 Then
            TextBox1.Select(cursorpos, 0)
        Else
            TextBox1.Select(0, 0)
        End If

    End Sub

    Private Sub TextBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox1.DoubleClick
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox2_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox2.DoubleClick
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        ' Puts both combo boxes back on their first item if either has lost its selection.
        ' TextChanged reads SelectedItem from both.
        If enctype.SelectedIndex < 0 Then
            enctype.SelectedIndex = 0
        End If
        If encodedo.SelectedIndex < 0 Then
            encodedo.SelectedIndex = 0
        End If

    End Sub

#Region "EncDec"

    ''' <summary>
    ''' Writes every character, plain ASCII letters included, as a decimal numeric character
    ''' reference. "Ab" gives "&amp;#65;&amp;#98;" and an empty string gives "".
    ''' </summary>
    Public Shared Function AsciiEncode(ByVal value As String) As String

        ' Capacity assumes six chars per input char, as "å" gives "&#229;". Longer codes let the
        ' builder grow.
        Dim s As StringBuilder = New StringBuilder(value.Length * 6)
        ' Works per UTF-16 char, so a character outside the BMP gives two surrogate codes. "aø"
        ' gives "&#97;&#248;".
        For Each ch As Char In value
            s.Append("&#")
            s.Append(Convert.ToInt32(ch))
            s.Append(";")
        Next ch
        Return s.ToString()

    End Function

    ''' <summary>
    ''' The True argument only affects GetPreamble. GetBytes adds no byte-order mark, and ASCII
    ''' characters come out unchanged because their UTF-8 form is one byte.
    ''' </summary>
    Public Shared Function utf8encode(str As String) As String
        Dim utf8 As New System.Text.UTF8Encoding(True)
        Dim encodedBytes As Byte() = utf8.GetBytes(str)
        ' Each byte becomes the Latin-1 character of that code, so "æ" gives "Ã¦".
        Return System.Text.Encoding.GetEncoding(28591).GetString(encodedBytes)
    End Function

    ''' <summary>
    ''' Modes are matched on the lowercased combo text. Only "url" and "html" look at encodedecode,
    ''' where "encode" encodes and any other value decodes. An unmatched mode returns the input
    ''' unchanged. Any exception is returned as its message text, so TextBox2 shows the error
    ''' instead of the program failing.
    ''' </summary>
    Public Shared Function EncDec(inputstring As String, enctype As String, encodedecode As String) As String
        Try
            If enctype = "url" Then
                If encodedecode = "encode" Then
                    ' Spaces become "+" and non-ASCII characters become UTF-8 percent escapes, so
                    ' "på" gives "p%c3%a5".
                    inputstring = HttpUtility.UrlEncode(inputstring)
                Else
                    inputstring = HttpUtility.UrlDecode(inputstring)
                End If
            ElseIf enctype = "html" Then
                If encodedecode = "encode" Then
                    inputstring = HttpUtility.HtmlEncode(inputstring)
                Else
                    inputstring = HttpUtility.HtmlDecode(inputstring)
                End If
            ElseIf enctype = "utf8" Then
                inputstring = utf8encode(inputstring)
            ElseIf enctype = "ascii" Then
                inputstring = AsciiEncode(inputstring)
            ElseIf enctype = "txt2" Then
                ' Always decodes HTML entities, whatever the direction box says.
                inputstring = HttpUtility.HtmlDecode(inputstring)
            ElseIf enctype = "txt" Then

                ' Order matters. Entities run before the pairs, as "&aelig;" holds "ae". Lowercase
                ' pairs run first, so "aae" becomes "åe", not "aæ". Every matching pair is replaced,
                ' even inside words, so "poet" becomes "pøt".
                inputstring = inputstring.Replace("&aring;", "å")
                inputstring = inputstring.Replace("&aelig;", "æ")
                inputstring = inputstring.Replace("&oslash;", "ø")
                inputstring = inputstring.Replace("aa", "å")
                inputstring = inputstring.Replace("ae", "æ")
                inputstring = inputstring.Replace("oe", "ø")

                inputstring = inputstring.Replace("&Aring;", "Å")
                inputstring = inputstring.Replace("&AElig;", "Æ")
                inputstring = inputstring.Replace("&Oslash;", "Ø")
                inputstring = inputstring.Replace("AA", "Å")
                inputstring = inputstring.Replace("AE", "Æ")
                inputstring = inputstring.Replace("OE", "Ø")

                ' Mixed-case pairs run last, after the all-uppercase ones. "Aase" becomes "Åse",
                ' while "aA" matches no rule and is left as it is.
                inputstring = inputstring.Replace("Aa", "Å")
                inputstring = inputstring.Replace("Ae", "Æ")
                inputstring = inputstring.Replace("Oe", "Ø")

            ElseIf enctype = "extended" Then
                ' Turns both the two-letter pairs and the letters already typed into named
                ' entities, so "aa" and "å" both give "&aring;". None of the entities inserted
                ' here contains a pair that a later rule matches, so they come through unchanged.
                inputstring = inputstring.Replace("aa", "&aring;")
                inputstring = inputstring.Replace("å", "&aring;")
                inputstring = inputstring.Replace("ae", "&aelig;")
                inputstring = inputstring.Replace("æ", "&aelig;")
                inputstring = inputstring.Replace("oe", "&oslash;")
                inputstring = inputstring.Replace("ø", "&oslash;")

                ' Uppercase pairs follow the lowercase ones, so "AA" gives "&Aring;" and "Aa" is
                ' caught by the mixed-case group below.
                inputstring = inputstring.Replace("AA", "&Aring;")
                inputstring = inputstring.Replace("Å", "&Aring;")
                inputstring = inputstring.Replace("AE", "&AElig;")
                inputstring = inputstring.Replace("Æ", "&AElig;")
                inputstring = inputstring.Replace("OE", "&Oslash;")
                inputstring = inputstring.Replace("Ø", "&Oslash;")

                inputstring = inputstring.Replace("Aa", "&Aring;")
                inputstring = inputstring.Replace("Å", "&Aring;")
                inputstring = inputstring.Replace("Ae", "&AElig;")
                inputstring = inputstring.Replace("Æ", "&AElig;")
                inputstring = inputstring.Replace("Oe", "&Oslash;")
                inputstring = inputstring.Replace("Ø", "&Oslash;")

            End If
            ' Returns the converted text, or the input unchanged when no mode matched.
            Return inputstring
        Catch ex As Exception
            Return ex.Message()
        End Try


    End Function

    ''' <summary>
    ''' Turns the six named entities back into the letters. This is the same as the entity steps of
    ''' the "txt" mode, without the letter-pair rules.
    ''' </summary>
    Public Shared Function HTMLConv(instr As String)
        Try
            instr = instr.Replace("&aring;", "å")
            instr = instr.Replace("&aelig;", "æ")
            instr = instr.Replace("&oslash;", "ø")
            instr = instr.Replace("&Aring;", "Å")
            instr = instr.Replace("&AElig;", "Æ")
            instr = instr.Replace("&Oslash;", "Ø")
            Return instr
        Catch ex As Exception
            Return ex.Message()
        End Try
    End Function

#End Region

    Private Sub ListView1_Click(sender As Object, e As System.EventArgs) Handles ListView1.Click
        Dim i As Integer

        ' Uses the first selected history entry. Putting it into TextBox1 reruns the conversion
        ' through TextChanged, and the entry itself also goes onto the clipboard.
        For i = 0 To ListView1.Items.Count - 1
            If (ListView1.Items(i).Selected = True) Then
                TextBox1.Text = ListView1.Items(i).Text()
                Clipboard.SetText(ListView1.Items(i).Text())
                Exit Sub
            End If
        Next

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Show runs before the state is set back to Normal, because the window was hidden as well
        ' as minimized. The tray icon is then hidden.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
    End Sub

    Private Sub OpenToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        ' doclose is set first so the FormClosing raised by Application.Exit is not cancelled. The
        ' icon is disposed so no tray entry stays behind.
        doclose = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.NotifyIcon1.Visible = False
        Me.NotifyIcon1.Dispose()
        Application.Exit()
    End Sub

#Region "look n feel"


    Private Sub setup_look_n_feel()
        'setup look'n'feel 
        Dim low_right_corner As New System.Drawing.Point
        ' Places the form's lower-right corner on the lower-right corner of the primary screen's
        ' working area, which leaves out the taskbar. With a 1920x1040 working area and a 400x300
        ' form the location is (1520, 740).
        low_right_corner.X = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        low_right_corner.Y = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Me.Location = low_right_corner

    End Sub

#End Region

#Region " Check for Double Run "
    Private Function AlreadyRunning() As Boolean

        ' Compares start times of processes that share this process's name. The current process
        ' compares equal to itself and so never counts.
        Dim Current As Process = Process.GetCurrentProcess()
        Dim ProcName As String = Current.ProcessName

        'Get the running processes with the same name as the current one.
        Dim Processes() As Process = Process.GetProcessesByName(ProcName)
        'Check if there is more than one running process in the return array
        If Processes.Length = 1 Then
            Return False
        Else
            'Iterate through the array of returned processes
            For N As Integer = 0 To Processes.Length - 1
                'A process with the same name that started earlier means
                'another instance is already running.
                With Processes(N)
                    If DateTime.Compare(.StartTime, Current.StartTime) < 0 Then
                        Return True
                    End If
                End With
            Next
            ' Every same-name process started at or after this one, so this instance counts as the
            ' first.
            Return False
        End If
    End Function
#End Region

    Public Sub Get_Text_From_ClipBoard()
        Try
            ' Shows the clipboard text in a message box. A clipboard error is reported as its
            ' message instead of being thrown.
            If My.Computer.Clipboard.ContainsText() Then
                Dim Message As String = My.Computer.Clipboard.GetText()
                MsgBox(Message)
            Else
                MsgBox("No Text in ClipBoard")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub Delete_ClipBoard_Content()
        Try
            ' Empties the clipboard and shows any error in a message box.
            My.Computer.Clipboard.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub enctype_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles enctype.SelectedIndexChanged
        ' Both indices are checked because Load sets enctype while encodedo still has no
        ' selection. At that point SelectedItem would be Nothing.
        If enctype.SelectedIndex >= 0 And encodedo.SelectedIndex >= 0 Then
            TextBox2.Text = EncDec(TextBox1.Text, enctype.SelectedItem.ToString.ToLower, encodedo.SelectedItem.ToString.ToLower)
        End If
    End Sub

    Private Sub encodedo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles encodedo.SelectedIndexChanged
        ' Changing the direction reruns the conversion on the current input, so TextBox2 always
        ' matches both combo boxes.
        If enctype.SelectedIndex >= 0 And encodedo.SelectedIndex >= 0 Then
            TextBox2.Text = EncDec(TextBox1.Text, enctype.SelectedItem.ToString.ToLower, encodedo.SelectedItem.ToString.ToLower)
        End If
    End Sub

End Class
