<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test a job of the program, worked through Form1's own controls as a user would.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Show makes the form visible and raises its Load event on first showing. The caller owns the
    ''' returned form and must dispose it, which most tests do with Using.
    ''' </summary>
    Private Shared Function ShowForm() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ' Raises a control's event through its protected On... method, as a key press or a click
    ' would.
    Private Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' Looks up the protected method by name with the runtime type of e as its only parameter
        ' type, so e must be of the exact type that On... method takes. If no method matches,
        ' GetMethod returns Nothing and the Invoke call throws.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub Start_OpensBorderlessAtLowerRightWithTrayIconHiddenAndTxtDecode()
        Using form = ShowForm()
            Dim area = Screen.PrimaryScreen.WorkingArea
            ' Expected location is the working area's size minus the form's size, so a 1920x1040
            ' area and a 300x200 form give (1620, 840). Because Width and Height are used rather
            ' than Right and Bottom, the working area is expected to start at 0,0.
            Assert.Equal(New Drawing.Point(area.Width - form.Width, area.Height - form.Height), form.Location)
            Assert.Equal(FormBorderStyle.None, form.FormBorderStyle)
            Assert.False(form.NotifyIcon1.Visible)
            Assert.Equal("TXT", form.enctype.Text)
            Assert.Equal("DECODE", form.encodedo.Text)
            Assert.StartsWith("Quick Danish Letters version 1.9", form.abouttext.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Writer_ConvertsTypedTextAndKeepsTheCursor()
        Using form = ShowForm()
            form.TextBox1.Text = "aeble oel paa aa"
            Assert.Equal("æble øl på å", form.TextBox2.Text)
            ' Putting the caret at 5, just after "aeble", and inserting "r" changes the text
            ' again. The caret ending at 6 shows that reconverting into TextBox2 leaves TextBox1's
            ' cursor where the user typed.
            form.TextBox1.Select(5, 0)
            form.TextBox1.SelectedText = "r"
            Assert.Equal("æbler øl på å", form.TextBox2.Text)
            Assert.Equal(6, form.TextBox1.SelectionStart)
        End Using
    End Sub

    <Fact>
    Public Sub ChangingEitherCombo_ConvertsTheTextAgain()
        Using form = ShowForm()
            form.TextBox1.Text = "a b"
            form.enctype.SelectedItem = "URL"
            ' With URL and DECODE, "a b" has nothing to decode and stays as it is. Switching the
            ' second combo to ENCODE alone produces "a+b", with the space encoded as a plus sign.
            Assert.Equal("a b", form.TextBox2.Text)
            form.encodedo.SelectedItem = "ENCODE"
            Assert.Equal("a+b", form.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyButtonAndCtrlC_PutConvertedTextOnClipboardAndHistoryAndHide()
        Using form = ShowForm()
            form.TextBox1.Text = "paa"
            form.but_copy.PerformClick()
            Assert.Equal("på", Clipboard.GetText())
            Assert.False(form.Visible)
            Assert.True(form.NotifyIcon1.Visible)

            form.Show()
            form.TextBox1.Text = "oel"
            ' Or-ing the key code with the Control flag makes the event report Ctrl+C, as a real
            ' key press would.
            Raise(form.TextBox1, "OnKeyUp", New KeyEventArgs(Keys.C Or Keys.Control))
            Assert.Equal("øl", Clipboard.GetText())
            Assert.False(form.Visible)
            ' History keeps copies in the order they were made, with the oldest first.
            Assert.Equal({"på", "øl"}, form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        End Using
    End Sub

    <Fact>
    Public Sub PasteButton_PutsClipboardTextInUpperBox()
        Using form = ShowForm()
            Clipboard.SetText("aeble")
            form.but_paste.PerformClick()
            Assert.Equal("aeble", form.TextBox1.Text)
            Assert.Equal("æble", form.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearButton_EmptiesBothBoxes()
        Using form = ShowForm()
            form.TextBox1.Text = "paa"
            form.but_clear.PerformClick()
            Assert.Equal("", form.TextBox1.Text)
            Assert.Equal("", form.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CtrlAAndDoubleClick_SelectAll()
        Using form = ShowForm()
            form.TextBox1.Text = "paa dig"
            ' Character 1 is what a text box receives for Ctrl+A. Handled must be set, and the
            ' selection then spans all 7 characters of "paa dig".
            Dim ctrlA As New KeyPressEventArgs(Convert.ToChar(1))
            Raise(form.TextBox1, "OnKeyPress", ctrlA)
            Assert.True(ctrlA.Handled)
            Assert.Equal(7, form.TextBox1.SelectionLength)

            ' Clearing the selection first shows that the double-click itself selects everything
            ' again.
            form.TextBox1.Select(0, 0)
            Raise(form.TextBox1, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(7, form.TextBox1.SelectionLength)
            Raise(form.TextBox2, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(form.TextBox2.Text.Length, form.TextBox2.SelectionLength)
        End Using
    End Sub

    <Fact>
    Public Sub HistoryClick_PutsItemOnClipboardAndInUpperBox()
        Using form = ShowForm()
            form.ListView1.Items.Add("første")
            form.ListView1.Items.Add("anden")
            form.ListView1.Items(1).Selected = True
            Raise(form.ListView1, "OnClick", EventArgs.Empty)
            Assert.Equal("anden", form.TextBox1.Text)
            Assert.Equal("anden", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CloseAndRedX_HideToTray_OpenBringsBack()
        ' Minimizing needs a window manager to raise Resize, so it is checked by use.
        Using form = ShowForm()
            form.Close()
            ' Close does not dispose the form; it is hidden, and the tray icon appears instead.
            Assert.False(form.IsDisposed)
            Assert.False(form.Visible)
            Assert.True(form.NotifyIcon1.Visible)
            form.OpenToolStripMenuItem.PerformClick()
            Assert.True(form.Visible)
            Assert.Equal(FormWindowState.Normal, form.WindowState)
            Assert.False(form.NotifyIcon1.Visible)

            form.but_quit.PerformClick()
            Assert.False(form.Visible)
            Assert.True(form.NotifyIcon1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitButtonNo_KeepsWindow_TrayExitEndsAtOnce()
        ' There is no Using here, because the tray exit is expected to leave the form disposed.
        Dim form = ShowForm()
        ' The question box is modal; the timer answers No from inside its loop.
        Dim answer As New Timer() With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    ' The timer is stopped first so it answers only once.
                                    answer.Stop()
                                    ' ToList takes a snapshot, so a box that closes when No is
                                    ' clicked does not change the collection while it is being
                                    ' walked.
                                    For Each box In Application.OpenForms.Cast(Of Form).ToList()
                                        box.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "No")?.PerformClick()
                                    Next
                                End Sub
        answer.Start()
        form.but_exit.PerformClick()
        Assert.True(form.Visible)
        form.ExitToolStripMenuItem.PerformClick()
        ' The form is disposed with no question box left to answer, so the tray exit ends the
        ' program without asking.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DeleteClipBoardContent_ClearsClipboard()
        Using form = ShowForm()
            Clipboard.SetText("x")
            form.Delete_ClipBoard_Content()
            Assert.False(Clipboard.ContainsText())
        End Using
    End Sub

End Class
