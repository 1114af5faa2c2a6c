''' <summary>
''' Edits the ALM data text in a RichTextBox. Load fills it from Form1.data, or from a commented
''' template when that is empty, and spara writes it to Form1.settings, keeps one copy of the old
''' data in Form1.autobak, then has Form1 reload and refresh. Before loading and before saving,
''' Form1.ticks is compared with the file's last write time so that changes made outside the editor
''' are noticed. Button7 sorts by cutting the text into runs of #note entries and passing each run
''' to newsortnotes, which reads words through Form1.com, Form1.compos and Form1.CHOP; a syntax
''' error goes through fel, which sets err and selects the spot, and the sort then stops with the
''' text unchanged. Typed keys are checked with kolla, which opens Form5 or wdays and inserts the
''' current date or time after "#note " and "*alarm ", while Form1.Timer1 is switched off around
''' reloads and sorts.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Set by fel(mess) when newsortnotes meets bad note syntax; Button7 clears it before sorting
    ''' and checks it after each chunk, stopping the sort when it is set.
    ''' </summary>
    Dim err As Boolean = False
    ''' <summary>
    ''' Editor offset of the chunk being sorted (x + start in Button7); fel adds Form1.ocompos to it
    ''' to reach the bad word, and newsortnotes uses it to map note bounds back to editor positions.
    ''' </summary>
    Dim curs2 As Integer = 0
    ''' <summary>
    ''' Where the caret goes after a sort; -1 means the caret's note was not met during the sort,
    ''' and cursa is used instead.
    ''' </summary>
    Dim tocurs As Integer = -1
    ''' <summary>
    ''' Caret position when the sort began, compared in newsortnotes with the editor range of each
    ''' note it copies.
    ''' </summary>
    Dim cursa As Integer

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Button20.BackColor = ColorTranslator.FromHtml("#77A0D6")
        Button19.BackColor = ColorTranslator.FromHtml(Form1.fc2)
        ' The last command-line argument becomes the window title, unless it is "check" in any
        ' letter case.
        If My.Application.CommandLineArgs.Count > 0 Then
            If My.Application.CommandLineArgs(My.Application.CommandLineArgs.Count - 1).ToLower <> "check" Then Me.Text = My.Application.CommandLineArgs(My.Application.CommandLineArgs.Count - 1)
        End If
        ' The editor reopens at the bounds that FormClosing stored in Form1; any failure here
        ' leaves the designer bounds in place.
        Try
            Me.Top = Form1.edtop
            Me.Left = Form1.edleft
            Me.Width = Form1.edwidth
            Me.Height = Form1.edheight
        Catch ex As Exception
        End Try
        Try
            ' Form1.ticks holds the file's write time from the last load, so a different value
            ' means the file changed on disk since then. A missing or unreadable file lands in the
            ' empty Catch and the check is skipped.
            If Form1.ticks <> My.Computer.FileSystem.GetFileInfo(Form1.settings).LastWriteTimeUtc.Ticks Then
                Form6.TopMost = False
                If MessageBox.Show("The data file was modified since you loaded it. Would you like to reload the file before continuing?", "ALM", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Timer1 stays off for the whole of ladda, the same pattern that spara uses.
                    Form1.Timer1.Enabled = False
                    Form1.ladda()
                    Form1.Timer1.Enabled = True
                End If
                Form6.TopMost = True
            End If
        Catch ex As Exception
        End Try
        ToolTip1.SetToolTip(Button1, "Save file and update the main window with the new data.")
        ToolTip1.SetToolTip(Button2, "Remove any colors or styles pasted in from other programs.")
        ToolTip1.SetToolTip(Button6, "Search")
        ToolTip1.SetToolTip(TextBox1, "Search")
        ToolTip1.SetToolTip(Button3, "Pick a day from a calendar and insert a #note for it.")
        ToolTip1.SetToolTip(Button4, "#note [YYYY] MM DD" & vbLf & "#note [YYYY] [MM] every day|workday|monday,tuesday...sunday [to YYYY MM DD]")
        ToolTip1.SetToolTip(Button5, "Load backup data (saved first time you saved during programs up-time)")
        ToolTip1.SetToolTip(Button7, "Sort all notes / selected notes")
        ToolTip1.SetToolTip(Button8, "Import old Amiga S:ALM.data file and add to end of text.")
        ToolTip1.SetToolTip(Button9, "*alarm HH:MM (inside of note)")
        Label1.Text = "V" & My.Application.Info.Version.ToString
        ' With no data, the editor starts with a sample file that shows the note syntax and the
        ' settings lines (#past, #highlight, #future, #days, #words and others).
        If Form1.data = "" Then
            RichTextBox1.Text = "#note 2 10" & vbLf & "Original ALM V1.0 for the Amiga was made *1992 years ago." & vbLf & vbLf & "#note 5 25" & vbLf & "The first Windows version of ALM was made *2011 years ago." & vbLf & vbLf & "#-------------------------------------------------------------------------" & vbLf & vbLf & "How many days to show in each category" & vbLf & "#past 1 30" & vbLf & "#highlight 7" & vbLf & "#future 357" & vbLf & vbLf & "Localization - WARNING: Changing the day names will influence any existing ""every""-notes." & vbLf & "#days Sunday Monday Tuesday Wednesday Thursday Friday Saturday" & vbLf & "#words ""Today!"" ""Tomorrow."" ""days left."" ""days ago."" ""Yesterday.""" & vbLf & "#weeknumbers w" & vbLf & vbLf & "#alarmtimeout off (on|off|seconds)" & vbLf & "#addto top top bottom (specific-year notes, every-year notes, every-week notes)" & vbLf & vbLf & "--------------------------------------------------------------------------" & vbLf & vbLf
        Else
            RichTextBox1.Text = Form1.data
        End If
        ' Form1.com gets the lowercased editor text and Form1.CHOP is called with "*reset*";
        ' Button7 repeats this pairing after a sort, whether it worked or failed.
        Form1.com = RichTextBox1.Text.ToLower
        Form1.CHOP("*reset*")
    End Sub

    ''' <summary>
    ''' Saves the editor text, and closes the editor afterwards when stang is True. The steps run in
    ''' this order: close Form12, warn if the file changed on disk (the user may cancel), overwrite
    ''' the file, keep the pre-edit data in autobak, then reload and refresh Form1. A failed write
    ''' ends the method there, so no backup is made and Form1 is not reloaded.
    ''' </summary>
    Sub spara(ByVal stang As Boolean)
        Form12.Close()
        Try
            If Form1.ticks <> My.Computer.FileSystem.GetFileInfo(Form1.settings).LastWriteTimeUtc.Ticks Then
                Form6.TopMost = False
                ' Answering No stops the whole save and leaves both the file and the editor
                ' unchanged.
                If MessageBox.Show("The data file was modified since you loaded it. I would advice you to copy your edits, reload the data (system tray) and then paste in your edits." & vbLf & vbLf & "Continue to close?", "ALM", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    Form6.TopMost = True
                    Exit Sub
                End If
                Form6.TopMost = True
            End If
        Catch ex As Exception
        End Try
        Try
            ' The False argument overwrites the file instead of appending to it.
            My.Computer.FileSystem.WriteAllText(Form1.settings, RichTextBox1.Text, False)
        Catch
            MsgBox("Could not save " & Form1.settings)
            Exit Sub
        End Try
        ' The pre-edit data goes to autobak once per run, after the new file is written, and only
        ' when the text changed.
        If Form1.data <> RichTextBox1.Text And Not Form1.backup Then
            Try
                My.Computer.FileSystem.WriteAllText(Form1.autobak, Form1.data, False)
                Form1.backup = True
            Catch
                MsgBox("Could not save " & Form1.autobak)
            End Try
        End If
        ' Form1 reloads from the file just written, with its timer off while ladda runs.
        Form1.Timer1.Enabled = False
        Form1.ladda()
        Form1.Timer1.Enabled = True
        If Form1.Visible = False Then Form1.pop()
        ' The main window comes forward, has mm and koll reset to -1 and follows only when
        ' Form1.err stays False after the reload. With stang set, the editor also closes only in
        ' that case, so an error in the saved data keeps the editor open.
        If Form1.err = False Then
            Form1.BringToFront()
            Form1.mm = -1
            Form1.koll = -1
            Form1.follow()
            Form1.RichTextBox1.Update()
            RichTextBox1.Focus()
            If stang Then Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        spara(False)
    End Sub

    ''' <summary>
    ''' Finds the next match of TextBox1's text after the caret, ignoring case, and wraps to the
    ''' start of the text when nothing follows; it beeps when there is no match anywhere.
    ''' </summary>
    Sub search()
        Dim pos As Integer
        Dim a As Integer
        Dim txt As String
        Dim sok As String
        ' InStr is 1-based, so SelectionStart + 1 would be the caret itself, and the extra 1
        ' starts the search past it so that a repeated search moves on. Example: a match selected
        ' at index 10 gives a = 12, so the search resumes at index 11 and does not find the same
        ' match again.
        a = RichTextBox1.SelectionStart + 2
        txt = RichTextBox1.Text.ToLower
        sok = TextBox1.Text.ToLower
        pos = InStr(a, txt, sok)
        ' Wrap-around: the search runs again from the start of the text.
        If pos = 0 Then pos = InStr(txt, sok)
        If pos = 0 Then
            Beep()
        Else
            RichTextBox1.Focus()
            ' pos is 1-based, so pos - 1 is the match's index in the control.
            RichTextBox1.Select(pos - 1, sok.Length)
            RichTextBox1.ScrollToCaret()
            ' After the scroll, one character up to 200 places before the match is selected (index
            ' 0 near the start of the text), and the match is selected again last, so the match is
            ' what stays selected.
            If pos - 200 >= 0 Then
                RichTextBox1.Select(pos - 200, 1)
            Else
                RichTextBox1.Select(0, 1)
            End If
            RichTextBox1.Select(pos - 1, sok.Length)
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr Then search()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        search()
    End Sub

    Private Sub RichTextBox1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        Try
            ' The link text goes to Process.Start, and any failure to open it is ignored.
            Process.Start(e.LinkText)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim a As Integer
        ' plain selects the whole text, so the caret position is read first.
        a = RichTextBox1.SelectionStart
        ' plain drops colors and styles, then the caret is put back.
        plain()
        RichTextBox1.Select(a, 0)
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Gives all the text the editor's own font and colour. (Mono ignores re-assigning an
    ''' unchanged Text, so that is not used.)
    ''' </summary>
    Sub plain()
        RichTextBox1.SelectAll()
        RichTextBox1.SelectionFont = RichTextBox1.Font
        RichTextBox1.SelectionColor = RichTextBox1.ForeColor
    End Sub

    Private Sub RichTextBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseClick
        If Form5.Visible Then Form5.Close()
        If wdays.Visible Then wdays.Close()
        If RichTextBox1.Focused Then Form1.follow()
    End Sub

    ''' <summary>
    ''' Returns True when the text just before the caret equals a without its last character,
    ''' ignoring case. The last character of a stands for the key being typed, which KeyPress sees
    ''' before it reaches the text, and any selection gives False. Example: text "#note" with the
    ''' caret at 5 and a = "#note " gives last = 4 and i = 4 - 6 + 2 = 0, so indexes 0 to 4 are
    ''' compared with "#note". A one-character a compares nothing and returns True whenever the
    ''' caret is past the start.
    ''' </summary>
    Public Function kolla(ByVal a As String) As Boolean
        Dim b As String
        ' These Static locals are all set again before use on each call, so nothing carries over
        ' from one call to the next.
        Static last As Integer
        Static n As Integer
        Static i As Integer
        ' A nonzero SelectionLength converts to True.
        If RichTextBox1.SelectionLength Then Return False
        b = a.ToUpper
        a = a.ToLower
        last = RichTextBox1.SelectionStart
        last -= 1
        If last < 0 Then Return False
        i = last - a.Length + 2
        If i < 0 Then Return False
        n = 0
        While (i <= last)
            ' Each text character is tested against both the lower-case and the upper-case form of
            ' a, which is how letter case is ignored.
            If RichTextBox1.Text.Chars(i) <> a.Chars(n) And RichTextBox1.Text.Chars(i) <> b.Chars(n) Then Return False
            i += 1
            n += 1
        End While
        Return True
    End Function

    Private Sub RichTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RichTextBox1.KeyPress
        If Form5.Visible Then Form5.Close()
        If wdays.Visible Then wdays.Close()
        ' Typing "/" right after a day name from Form1.days (indexes 0 to 8) opens wdays; the "/"
        ' itself is still typed.
        If e.KeyChar = "/" Then
            Dim i As Integer
            For i = 0 To 8
                If kolla(Form1.days(i) & "/") Then wdays.Show()
            Next
            ' wdays takes the focus on Show; the editor keeps the keys, as with Form5.
            RichTextBox1.Focus()
            Exit Sub
        End If
        If e.KeyChar = " " Then
            ' Typing a space after "#note" inserts today's date as " year month day", selects the
            ' date part and cancels the typed space, because the inserted text already starts with
            ' one. Form5 is shown next to it with Button13 and Button14 visible.
            if kolla("#note ") Then
                Form5.Button13.Visible = True
                Form5.Button14.Visible = True
                Form5.Show()
                FORM5.Left -= 40
                ' The numbers are not zero-padded, so the length of s varies; the selection below
                ' uses s.Length rather than a fixed count.
                Dim s as string = year(Now).ToString + " " + Month(Now).ToString + " " + DateAndTime.Day(now).ToString
                insert(" " + s, False)
                RichTextBox1.SelectionStart -= s.Length
                RichTextBox1.SelectionLength = s.Length
                ' Setting KeyChar to Chr(0) keeps the typed space out of the text.
                e.KeyChar = Chr(0)
                Exit Sub
            else if kolla("#note " + year(now).ToString + " ") Then
                Form5.Button13.Visible = False
                Form5.Button14.Visible = False
                Form5.Show()
                RichTextBox1.Focus()
                Exit Sub
            else if kolla("#note " + (year(now)+1).ToString + " ") then
                Form5.Button13.Visible = False
                Form5.Button14.Visible = False
                Form5.Show()
                RichTextBox1.Focus()
            end if
            ' " every" before the caret opens wdays; this check runs unless one of the first two
            ' #note checks matched and left the method.
            If kolla(" every ") Then
                wdays.Show()
                RichTextBox1.Focus()
            End If
            ' After "*alarm" the current hour and minute are inserted through Form1.tva, the last
            ' 5 characters are selected and the typed space is dropped.
            If kolla("*alarm ") Then
                Button9.Focus()
                insert(" " + Form1.tva(Hour(Now)) + ":" + Form1.tva(Minute(Now)), False)
                RichTextBox1.SelectionStart -= 5
                RichTextBox1.SelectionLength = 5
                e.KeyChar = Chr(0)
                RichTextBox1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' PreviewKeyDown comes before KeyPress, so popups left from an earlier key are closed before
    ''' KeyPress may open new ones; keys that raise no KeyPress close them too.
    ''' </summary>
    Private Sub RichTextBox1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles RichTextBox1.PreviewKeyDown
        If Form5.Visible Then Form5.Close()
        If wdays.Visible Then wdays.Close()
    End Sub

    Private Sub Form3_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The timer restarts when the editor is shown, unless Form1 reported an error.
        If Form1.err = False Then Form1.Timer1.Enabled = True
    End Sub

    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim k As DialogResult
        ' Bounds read while the form is maximized or minimized are not its normal bounds, so the
        ' state is set back to Normal before they are stored in Form1 for the next Load.
        If Me.WindowState <> FormWindowState.Normal Then Me.WindowState = FormWindowState.Normal
        Form1.edtop = Me.Top
        Form1.edleft = Me.Left
        Form1.edwidth = Me.Width
        Form1.edheight = Me.Height
        ' The text counts as unsaved when it differs from Form1.data; answering No sets e.Cancel,
        ' and the form stays open.
        If Form1.data <> RichTextBox1.Text Then
            k = MessageBox.Show("Closing the Editor. Changes will be lost." & vbLf & vbLf & "Do you still want to close?", "ALM", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If k = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Timer1 is switched off here, and Form3_Shown turns it back on when the editor is next
        ' shown.
        Form1.Timer1.Enabled = False
        wdays.Close()
        Form5.Close()
        Form4.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form4.Button1.Enabled = True
        Form4.Button2.Enabled = True
        Form4.Show()
        Form4.BringToFront()
    End Sub

    ''' <summary>
    ''' Replaces the selection, or inserts at the caret, with b, adds a space after it when space is
    ''' True, and gives focus back to the editor.
    ''' </summary>
    Public Sub insert(ByVal b As String, ByVal space As Boolean)
        If space Then b = b + " "
        RichTextBox1.SelectedText = b
        RichTextBox1.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Form5.Button13.Visible = True
        Form5.Button14.Visible = True
        Form5.Show()
        Dim s as string = year(Now).ToString + " " + Month(Now).ToString + " " + DateAndTime.Day(now).ToString
        insert("#note " + s, False)
        ' After the insert, the caret sits after s, so moving back s.Length and selecting s.Length
        ' characters marks just the date.
        RichTextBox1.SelectionStart -= s.Length
        RichTextBox1.SelectionLength = s.Length
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form6.TopMost = False
        ' The backup only replaces the editor text; nothing is written until spara runs.
        If MsgBox("Load backup data into editor (saved first time you saved during programs up-time)?" & vbLf & vbLf & "Note that the restoring won't be completed until you Save/Update. So if you want to undo this action, you can just close the editor and re-open it.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                RichTextBox1.Text = My.Computer.FileSystem.ReadAllText(Form1.autobak)
            Catch ex As Exception
                MsgBox("Could not load " & Form1.autobak)
            End Try
        End If
        Form6.TopMost = True
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Empty overload that does nothing.
    ''' </summary>
    Sub fel()
    End Sub

    ''' <summary>
    ''' Reports a sort error: it sets err, selects 4 characters near the bad word and shows mess.
    ''' The start is curs2 + Form1.ocompos - 7, which is the chunk's editor offset plus the
    ''' tokenizer position; an out-of-range start is ignored, and only the message shows.
    ''' </summary>
    Sub fel(ByVal mess As String)
        err = True
        Try
            RichTextBox1.SelectionStart = curs2 + Form1.ocompos - 7
            RichTextBox1.SelectionLength = 4
        Catch ex As Exception
        End Try
        MsgBox(mess)
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Sorts one run of notes, fran, and returns the notes joined in order, or "" after calling fel
    ''' on a syntax error. Notes are picked by repeated scans over fran, one for each year pass,
    ''' month from 1 to 12 and day from 1 to 32, so each note is copied in the pass that matches its
    ''' date. Day 32 collects "#note m every weekday" notes after the dated notes of that month, and
    ''' month 12 day 32 collects "#note every weekday" notes last.
    ''' </summary>
    Public Function newsortnotes(ByVal fran As String) As String
        Dim a As String
        Dim year As Integer
        Dim pos As Integer
        Dim slut As Integer
        Dim ut As String = ""
        Form1.compos = 1
        ' Form1.com is the lowercased copy that InStr and CHOP scan; its positions match fran,
        ' which supplies the copied text so that the original case is kept.
        Form1.com = fran.ToLower
        Form1.CHOP("*reset*")
        a = ""

        Dim lowest As Integer = 0
        Dim highest As Integer = 99999
        Form1.compos = 1
        ' With CheckBox1 checked, a first scan collects the years (numbers over 2010) written
        ' after #note; lowest ends as the largest year found and highest as the smallest.
        If CheckBox1.Checked Then
hitta:
            pos = InStr(Form1.compos, Form1.com, "#not")
            If pos = 0 Then GoTo klart
            ' Both "#note " and "#not " are accepted: an InStr call from the same start returns
            ' the same pos only when that form begins there. Any other "#not..." is an error.
            If pos = InStr(Form1.compos, Form1.com, "#note ") Then
                Form1.compos = pos + 6
            ElseIf pos = InStr(Form1.compos, Form1.com, "#not ") Then
                Form1.compos = pos + 5
            Else
                Form1.compos = pos + 6
                fel("Unknown command #not...")
                Return ""
            End If
            Form1.CHOP(a)
            ' a is read as the next word after each CHOP call, and Val gives 0 for a word that is
            ' not a number.
            year = Val(a)
            If year > 2010 Then
                If year > lowest Then lowest = year
                If year < highest Then highest = year
            End If
            GoTo hitta
klart:
        End If

        ' When no year was found, or CheckBox1 is clear, lowest is still 0, so 2011 is used.
        If lowest = 0 Then
            lowest = 2011
            highest = 2011
        End If
        ' When unchecked there is a single pass with year = 2012, whatever the notes say, so
        ' year-specific notes are sorted by month and day only.
        If CheckBox1.Checked = False Then highest = lowest + 1

        Dim i As Integer
        Dim m As Integer
        Dim d As Integer
        ' Checked example: notes for 2015 and 2013 plus some without a year give lowest = 2015 and
        ' highest = 2013, so the passes are 2013, 2014, 2015 and 2016; the last pass (lowest + 1)
        ' takes only the notes without a year.
        For year = highest To lowest + 1
            For m = 1 To 12
                For d = 1 To 32
                    Form1.compos = 1
hitta2:
                    pos = InStr(Form1.compos, Form1.com, "#not")
                    If pos = 0 Then GoTo klart2
                    If pos = InStr(Form1.compos, Form1.com, "#note ") Then
                        Form1.compos = pos + 6
                    ElseIf pos = InStr(Form1.compos, Form1.com, "#not ") Then
                        Form1.compos = pos + 5
                    Else
                        Form1.compos = pos + 6
                        Form1.ocompos = pos + 6
                        fel("Unknown command #not...")
                        Return ""
                    End If
                    Form1.CHOP(a)
                    i = Val(a)
                    ' In a year pass of a checked sort, a note whose first word is not that year
                    ' is skipped; notes without a year have a month in that place, so they wait
                    ' for the last pass.
                    If i <> year And year <> lowest + 1 And CheckBox1.Checked Then GoTo hitta2
                    ' A first word over 2010 is a year. In the last pass of a checked sort such
                    ' notes are skipped; otherwise the next word is read as the month.
                    If i > 2010 Then
                        If CheckBox1.Checked And year = lowest + 1 Then GoTo hitta2
                        Form1.CHOP(a)
                        i = Val(a)
                    End If
                    ' A month outside 1 to 12 must be "every", which is handled only in the final
                    ' pass with month 12 and day 32. In other passes Val("every") = 0 differs from
                    ' m, so the note is skipped.
                    If i < 1 Or i > 12 Then
                        If a <> "every" Then
                            fel("Month, year or ""every"" expected.")
                            Return ""
                        ElseIf m = 12 And d = 32 Then
                            i = 0
                            Form1.CHOP(a)
                            ' A '#' in place of the weekday means the next command follows "every"
                            ' directly.
                            If a.Contains("#") Then
                                fel("Weekday expected.")
                                Return ""
                            End If
                            ' The weekday word must contain one of Form1.days(0 to 8), compared in
                            ' lower case; reaching index 9 means none of them matched.
                            While (a.Contains(Form1.days(i).ToLower) = False)
                                i += 1
                                If i = 9 Then
                                    fel("Unknown weekday: " & a & ".")
                                    Return ""
                                End If
                            End While
                            GoTo foundit
                        End If
                    End If
                    If i <> m Then GoTo hitta2
                    ' The day word must be a number from 1 to 31, or "every", which is taken only
                    ' in the day-32 pass.
                    Form1.CHOP(a)
                    i = Val(a)
                    If i < 1 Or i > 31 Then
                        If a <> "every" Then
                            fel("Day or ""every"" expected.")
                            Return ""
                        ElseIf d = 32 Then
                            i = 0
                            Form1.CHOP(a)
                            If a.Contains("#") Then
                                fel("Weekday expected.")
                                Return ""
                            End If
                            While (a.Contains(Form1.days(i).ToLower) = False)
                                i += 1
                                If i = 9 Then
                                    fel("Unknown weekday: " & a & ".")
                                    Return ""
                                End If
                            End While
                            GoTo foundit
                        End If
                    End If
                    ' February allows days up to 29, and April, June, September and November up to
                    ' 30; this check runs in every pass the note reaches, before the day is
                    ' compared with d.
                    If m = 2 Then
                        If i > 29 Then
                            fel("Day number too high in month.")
                            Return ""
                        End If
                    ElseIf m = 4 Or m = 6 Or m = 9 Or m = 11 Then
                        If i > 30 Then
                            fel("Day number too high in month.")
                            Return ""
                        End If
                    End If
                    ' A '#' inside the day word means the next command touches the number.
                    If a.Contains("#") Then
                        fel("Must be space or new line before #.")
                        Return ""
                    End If
                    ' An equal day falls through into foundit, and the note is copied.
                    If Val(a) <> d Then GoTo hitta2
foundit:
                    ' The note runs from its "#not" at pos to just before the next '#' in fran, or
                    ' to the end of fran.
                    slut = InStr(Form1.compos, fran, "#")
                    If slut = 0 Then slut = fran.Length + 1
                    ut += Mid(fran, pos, slut - pos)
                    ' If cursa lies inside this note's editor range, tocurs is set to the matching
                    ' place in the sorted output, measured from the length of ut after the append.
                    If curs2 + pos - 2 <= cursa And curs2 + slut - 2 >= cursa Then tocurs = curs2 + ut.Length - 3
                    ' compos is set to slut - 1 so that the next scan starts just before that '#'
                    ' and can find it if it opens another note.
                    Form1.compos = slut - 1
                    GoTo hitta2
klart2:
                Next
            Next
        Next
        Return ut
    End Function

    ''' <summary>
    ''' Sorts the selected text, or all of it when nothing is selected, and replaces it in one step.
    ''' Text outside note runs is copied unchanged, and each run of consecutive notes goes through
    ''' newsortnotes on its own, so notes never move past another # command.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim a As Integer
        Dim start As Integer
        Dim x As Integer
        Dim slut As Integer
        Dim nexthash As Integer
        Dim nextnot As Integer
        Dim t As String
        Dim ut As String
        Dim tx As String
        Dim back As Boolean = False
        Form1.Timer1.Enabled = False
        err = False
        tocurs = -1
        ' start is the editor offset of the first character of t: the selection start, or 0 when
        ' the whole text is taken.
        cursa = RichTextBox1.SelectionStart()
        start = cursa
        If RichTextBox1.SelectionLength = 0 Then start = 0
        t = "" : ut = ""
        If RichTextBox1.SelectionLength = 0 Then
            RichTextBox1.SelectAll()
        Else
            back = True
        End If
        t = RichTextBox1.SelectedText()
        a = t.Length
        tx = t.ToLower
        x = 1
        Dim a2 As Integer = 1
        Do                                  'Loop that gets from the incoming text onle one note at a time
            a2 = x
            ' Text between the end of the previous run and the next "#not" is kept as it is; when
            ' no "#not" is left, the rest of t is appended and the loop ends.
            x = InStr(a2, tx, "#not")
            If x = 0 Then
                ut += Strings.Right(t, t.Length - a2 + 1)
                Exit Do
            ElseIf x > 1 Then
                ut += Mid(t, a2, x - a2)
            End If
            slut = x
            ' Grows the run: while the next '#' opens another "#not", the search moves past it.
            ' The first '#' that does not start "#not" ends the run, and a is its position, or
            ' tx.Length when no '#' follows. In the first round both searches find x itself, so
            ' the run's own opening is always stepped over.
            Do
                nexthash = InStr(slut, tx, "#")
                If nexthash = 0 Then
                    a = tx.Length
                    Exit Do
                End If
                nextnot = InStr(slut, tx, "#not")
                If nexthash < nextnot Or nextnot = 0 Then
                    a = nexthash
                    Exit Do
                End If
                slut = nextnot + 1
            Loop While slut < t.Length
            If a < x Then a = x
            curs2 = x + start
            ' The chunk runs through position a, so it ends with the '#' that stopped the run.
            ' newsortnotes cuts each note before a '#', so that character is not copied there, and
            ' the next round copies it again from x = a.
            ut = ut + newsortnotes(Mid(t, x, a - x + 1))
            ' On an error the editor text is left unsorted, fel has already selected the bad spot,
            ' and Form1's state and timer are restored before leaving.
            If err Then
                Form1.com = RichTextBox1.Text.ToLower
                Form1.CHOP("*reset*")
                Form1.Timer1.Enabled = True
                Exit Sub
            End If
            x = a
            If x > t.Length Then Exit Do
        Loop While x < t.Length
        RichTextBox1.SelectedText = ut
        Form1.com = RichTextBox1.Text.ToLower
        Form1.CHOP("*reset*")
        ' tocurs or cursa may lie beyond the new text; the Try ignores that case.
        Try
            If tocurs <> -1 Then
                RichTextBox1.SelectionStart = tocurs
            Else
                RichTextBox1.SelectionStart = cursa
            End If
        Catch ex As Exception
        End Try
        RichTextBox1.Focus()
        Form1.Timer1.Enabled = True
        If back Then
            MsgBox("The selected notes were sorted.")
        Else
            MsgBox("All notes were sorted.")
        End If
        Form1.koll = -1
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Appends notes from an ALM.data file, which is read as 372 lines (12 months by 31 days, in
    ''' order). Each non-empty line becomes "#note month day" followed by its text. Lines for days a
    ''' month lacks, such as February 30 and 31 or April 31, are read but dropped.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim alm As String = ""
            Try
                ' ALM.data is ISO-8859-1, one character a byte, so Chr(182) and "+" read as themselves.
                ' A line feed is appended so the last line ends like the others.
                alm = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.GetEncoding("iso-8859-1")) + Chr(10)
            Catch ex As Exception
                MsgBox("Could not load " & OpenFileDialog1.FileName)
                Exit Sub
            End Try
            Dim pos As Integer
            Dim ut As String
            Dim ut2 As String
            ' Inside a line, enter marks the line breaks: Chr(182) is used when the file contains
            ' it and "@" otherwise, and each one is turned into a line feed.
            Dim enter As String = Chr(182)
            If alm.Contains(enter) = False Then enter = "@"
            ut = Chr(10) + Chr(10) + "#----------------------------------------------------------" + Chr(10) + "Imported from " + OpenFileDialog1.FileName + Chr(10) + Chr(10)
            Try
                For month As Integer = 1 To 12
                    For day As Integer = 1 To 31
                        ' With fewer lines than slots, InStr returns 0 and Left raises an error on
                        ' a length of -1; the Catch then reports the file as not importable, and
                        ' nothing is added.
                        pos = InStr(alm, Chr(10), CompareMethod.Binary)
                        ut2 = Strings.Left(alm, pos - 1)
                        alm = Strings.Right(alm, alm.Length - pos)
                        If month = 2 Then
                            ' February keeps days 1 to 29.
                            If day < 30 Then
                                GoTo yes
                            Else
                                GoTo no
                            End If
                        ElseIf month = 4 Or month = 6 Or month = 9 Or month = 11 Then
                            If day > 30 Then GoTo no
                        End If
yes:
                        If ut2 <> "" Then
                            pos = InStr(ut2, enter)
                            While pos <> 0
                                ' The Mid$ statement overwrites one character in place, so ut2
                                ' keeps its length.
                                Mid$(ut2, pos, 1) = Chr(10)
                                pos = InStr(ut2, enter)
                            End While
                            ut = ut + "#note " + month.ToString + " " + day.ToString + Chr(10) + ut2 + Chr(10)
                        End If
no:
                    Next
                Next
                ' The import is appended only after every slot was read, so a failed import leaves
                ' the text as it was.
                RichTextBox1.Text = RichTextBox1.Text + ut
                RichTextBox1.Select(RichTextBox1.TextLength, 0)
                RichTextBox1.Focus()
            Catch
                MsgBox("Error: Probably not an Amiga ALM.data file. Could not import.")
            End Try
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Inserts "*alarm " and the current time through Form1.tva, then selects its last 5
        ' characters.
        insert("*alarm " + Form1.tva(Hour(Now)) + ":" + Form1.tva(Minute(Now)), False)
        RichTextBox1.SelectionStart -= 5
        RichTextBox1.SelectionLength = 5
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Form9.Show()
    End Sub

    ''' <summary>
    ''' Selects the note around the caret, from its '#' up to just before the next '#', and returns
    ''' True; otherwise it shows a message and returns False. Positions here are 1-based as in
    ''' InStr, so Text.Chars(p - 1) is the character at position p.
    ''' </summary>
    Public Function markthisnote()
        Dim after As Integer
        If RichTextBox1.TextLength >= 4 Then
            Dim pos As Integer
            Dim before As Integer
            pos = RichTextBox1.SelectionStart + 2
            ' A caret that sits just before the line break ending a note, where the next character
            ' is '#', counts as inside that note. Example: in "ab" + LF + "#c" with the caret at
            ' 2, pos = 4 and index 3 is '#', so pos becomes 3 and the walk back stays in the
            ' earlier text instead of taking "#c".
            If pos < RichTextBox1.TextLength AndAlso (pos > 1 And RichTextBox1.Text.Chars(pos - 1) = "#") Then pos -= 1
            If pos > RichTextBox1.TextLength Then pos = RichTextBox1.TextLength
            before = pos
            ' Walks back to the nearest '#' at or before pos; reaching the start means the caret
            ' is before any '#'.
            While RichTextBox1.Text.Chars(before - 1) <> "#"
                before -= 1
                If before = 0 Then GoTo hittadone
            End While
            ' The '#' must have at least four characters after it.
            If before + 4 <= RichTextBox1.TextLength Then
                after = InStr(pos, RichTextBox1.Text, "#")
                If after = 0 Then after = RichTextBox1.TextLength + 1
                ' Mono's Select reuses the length of the last selection made in code, which keys and
                ' clicks leave in place, and can then select nothing; clearing it first avoids that.
                RichTextBox1.SelectionLength = 0
                ' Select(before - 1, after - before) starts at the '#' and stops before the next
                ' one.
                RichTextBox1.Select(before - 1, after - before)
                RichTextBox1.Focus()
                Return True
            End If
        End If
hittadone:
        Form6.TopMost = False
        MsgBox("The cursor isn't placed on a note.")
        Form6.TopMost = True
        RichTextBox1.Focus()
        Return False
    End Function

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        markthisnote()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        RichTextBox1.SelectedText = ""
        RichTextBox1.Focus()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        RichTextBox1.Undo()
        RichTextBox1.Focus()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        RichTextBox1.Redo()
        RichTextBox1.Focus()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Jumps to the #past settings line.
        TextBox1.Text = "#past "
        search()
    End Sub

    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Form1.writewinpos()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        spara(True)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        adjust(True)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        adjust(False)
    End Sub

    ''' <summary>
    ''' Passes the selected text, or the note under the caret when nothing is selected, to
    ''' Form1.adjusttime with plus as the direction, then restores the selection the user had
    ''' before.
    ''' </summary>
    Public Sub adjust(ByVal plus As Boolean)
        Dim pos As Integer
        Dim leng As Integer
        pos = RichTextBox1.SelectionStart
        leng = RichTextBox1.SelectionLength
        If leng = 0 Then
            markthisnote()
        End If
        ' markthisnote found no note, so there is nothing to pass.
        If RichTextBox1.SelectionLength = 0 Then Exit Sub
        Form1.adjusttime(RichTextBox1.SelectedText, plus)
        RichTextBox1.Focus()
        RichTextBox1.SelectionStart = pos
        RichTextBox1.SelectionLength = leng
    End Sub

    Private Sub CheckBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseUp
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Selects the text of the note under the caret, starting at the line after its "#note" line,
    ''' with any leading ' and ! markers removed. It returns False when there is no note or no line
    ''' break. Button19, Button20 and Button21 build on it.
    ''' </summary>
    Public Function clearcolor() As Boolean
        Dim l As Integer
        Dim a As Integer
        Dim b As Integer
        If Not markthisnote() Then Return False
        ' Leaves out the last marked character, the one just before the next '#'. Lengths are
        ' taken from SelectedText, as Mono's SelectionLength counts each line break twice.
        If RichTextBox1.SelectedText.Length > 0 Then RichTextBox1.SelectionLength = RichTextBox1.SelectedText.Length - 1
        l = InStr(RichTextBox1.SelectedText, vbLf)
        If l <= 0 Then
            MsgBox("Error: This function can only locate the note text start if it's preceded by a line break.")
            Return False
        End If
        ' l is 1-based, so SelectionStart + l is the index just after the first line feed.
        b = RichTextBox1.SelectionStart + l
        a = RichTextBox1.SelectedText.Length - l
        RichTextBox1.SelectionStart = b
        RichTextBox1.SelectionLength = a
        ' Each leading ' or ! is removed by replacing the selection with its tail, and the start
        ' stays at b.
        While Strings.Left(RichTextBox1.SelectedText, 1) = "'" Or Strings.Left(RichTextBox1.SelectedText, 1) = "!"
            RichTextBox1.SelectedText = Strings.Right(RichTextBox1.SelectedText, RichTextBox1.SelectedText.Length - 1)
            RichTextBox1.SelectionStart = b
            RichTextBox1.SelectionLength = a - 1
        End While
        RichTextBox1.Focus()
        Return True
    End Function

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If clearcolor() Then RichTextBox1.SelectionLength = 0
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim pos As Integer
        If clearcolor() = False Then Exit Sub
        pos = RichTextBox1.SelectionStart
        ' Button19 puts "!" before the cleaned text, Button20 puts "'" and Button21 only clears
        ' the markers; the caret is left at the start of the text.
        RichTextBox1.SelectedText = "!" & RichTextBox1.SelectedText
        RichTextBox1.Select(pos, 0)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim pos As Integer
        If clearcolor() = False Then Exit Sub
        pos = RichTextBox1.SelectionStart
        RichTextBox1.SelectedText = "'" & RichTextBox1.SelectedText
        RichTextBox1.Select(pos, 0)
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        Static oldtxtl As Integer = 0
        ' A length jump of more than one character means a paste or an inserted block, and plain
        ' drops any formatting it carried. oldtxtl is updated first, so an event that this raises
        ' sees no length change and does not repeat.
        If RichTextBox1.TextLength - oldtxtl > 1 Then
            ' plain selects everything, so the caret is saved first and put back afterwards.
            Dim oldcurs As Integer = RichTextBox1.SelectionStart
            oldtxtl = RichTextBox1.TextLength
            plain()
            RichTextBox1.SelectionLength = 0
            RichTextBox1.SelectionStart = oldcurs
        End If
        oldtxtl = RichTextBox1.TextLength
    End Sub

    ''' <summary>
    ''' Opens Form12 for font settings. On an empty line with no selection it opens for a new font
    ''' line. Otherwise the note under the caret must contain "#font", and a single #font command
    ''' loads FontDialog1 with the matching Form1 font and calls Form12.sel with its suffix.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim bef As Integer
        Dim len As Integer
        If RichTextBox1.SelectedText = "" Then
            ' Caret at the end of the text, after a line feed. Mid uses 1-based positions, so
            ' Mid(Text, SelectionStart, 1) is the character before the caret.
            If RichTextBox1.SelectionStart = RichTextBox1.TextLength And RichTextBox1.TextLength > 0 Then
                If Mid(RichTextBox1.Text, RichTextBox1.SelectionStart, 1) = vbLf Then
                    Form12.Show()
                    Exit Sub
                End If
            End If
            If RichTextBox1.SelectionStart = 0 And RichTextBox1.TextLength > 1 Then
                If Mid(RichTextBox1.Text, 1, 1) = vbLf Then
                    Form12.Show()
                    Exit Sub
                End If
            End If
            Try
                ' A line feed on both sides of the caret marks an empty line. At SelectionStart 0,
                ' Mid with a start of 0 raises an ArgumentException, which the Catch ignores.
                If Mid(RichTextBox1.Text, RichTextBox1.SelectionStart + 1, 1) = vbLf And Mid(RichTextBox1.Text, RichTextBox1.SelectionStart, 1) = vbLf Then
                    Form12.Show()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        End If
        bef = RichTextBox1.SelectionStart
        len = RichTextBox1.SelectionLength
        markthisnote()
        ' Not a font line: the earlier selection is restored, with its length cleared first, and
        ' the user is told where to place the caret.
        If RichTextBox1.SelectedText.ToLower.Contains("#font") = False Then
            RichTextBox1.SelectionLength = 0
            RichTextBox1.SelectionStart = bef
            RichTextBox1.SelectionLength = len
            MsgBox("You should put the cursor on a new empty line or on an existing font line for this button to work.")
            Exit Sub
        End If
        ' Splitting by '#' into 2 parts means exactly one '#'. "#font " is tested first and cannot
        ' match the dotted forms, because those have '.' right after "font".
        If RichTextBox1.SelectedText.Split("#").Length = 2 Then
            If RichTextBox1.SelectedText.ToLower.Contains("#font ") Then
                Form12.FontDialog1.Font = Form1.f0
                Form12.sel(" ")
                Exit Sub
            ElseIf RichTextBox1.SelectedText.ToLower.Contains("#font.dates ") Then
                Form12.FontDialog1.Font = Form1.fh
                Form12.sel(".dates ")
                Exit Sub
            ElseIf RichTextBox1.SelectedText.ToLower.Contains("#font.hot ") Then
                Form12.FontDialog1.Font = Form1.f2
                Form12.sel(".hot ")
                Exit Sub
            ElseIf RichTextBox1.SelectedText.ToLower.Contains("#font.cold ") Then
                Form12.FontDialog1.Font = Form1.f1
                Form12.sel(".cold ")
                Exit Sub
            End If
        End If
        ' Several commands or an unknown #font form: Form12 opens without a preset.
        Form12.Show()
    End Sub
End Class
