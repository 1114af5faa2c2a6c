''' <summary>
''' The main window: the data file, its parser, the display and the editor's helpers.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Builds display's day header independently: English DayOfWeek names match the default days
    ''' array, and the week comes from the calendar's first-four-day rule, applied to the Thursday
    ''' of the Monday-to-Sunday week, rather than from display's own arithmetic.
    ''' </summary>
    Private Function Header(ByVal k As Integer) As String
        Dim d As Date = Date.Today.AddDays(k)
        Dim thursday As Date = d.AddDays(3 - (d.DayOfWeek + 6) Mod 7)
        Return d.DayOfWeek.ToString & " " & d.ToString("yyyy-MM-dd") & " w" & Globalization.CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(thursday, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
    End Function

    <Fact>
    Public Sub TheStarterTextShowsItsNotesUnderTheirHeaders()
        Run(Sub()
                Open(Nothing)
                Form1.Button1.PerformClick()
                ' The two starter dates become today and five days ahead, and a hot note is added
                ' three days back. display turns a star and four digits into the current year
                ' minus those digits.
                Form3.RichTextBox1.Text = Form3.RichTextBox1.Text.Replace("#note 2 10", "#note " & Today(0)).Replace("#note 5 25", "#note " & Today(5)) & "#note " & Today(-3) & vbLf & "!Hot" & vbLf
                Form3.Button1.PerformClick()
                Assert.False(Form1.err)
                ' The day offsets -3, 0 and 5 pick the header words: display writes -k with
                ' words(3) for k below -1, words(0) for k = 0, and k with words(2) for k above 1.
                Assert.Equal(Header(-3) & " 3 days ago." & vbLf & "Hot" & vbLf & vbLf &
                             Header(0) & " Today!" & vbLf & "Original ALM V1.0 for the Amiga was made " & (Year(Now) - 1992) & " years ago." & vbLf & vbLf &
                             Header(5) & " 5 days left." & vbLf & "The first Windows version of ALM was made " & (Year(Now) - 2011) & " years ago." & vbLf & vbLf, Form1.RichTextBox1.Text)
                Form1.RichTextBox1.Select(Form1.RichTextBox1.Text.IndexOf("Hot"), 1)
                ' A hot note takes its colour from fc2, which is "Red".
                Assert.Equal(Color.Red.ToArgb, Form1.RichTextBox1.SelectionColor.ToArgb)
                Form1.RichTextBox1.Select(Form1.RichTextBox1.Text.IndexOf(" Today!"), 1)
                ' Today lies within 0 to highlight, so its header gets the bold form of the date
                ' font.
                Assert.True(Form1.RichTextBox1.SelectionFont.Bold)
            End Sub)
    End Sub

    <Fact>
    Public Sub ABadNoteAndAnUnknownCommandAreReported()
        Run(Sub()
                ' DaysInMonth(2000, 2) is 29, so day 30 fails. fault then quotes the command's
                ' line from cmdpos.
                Open("#past 1 2" & vbLf & "#note 2 30" & vbLf & "x" & vbLf)
                Assert.True(Form1.err)
                Assert.Contains(Messages, Function(m) m.Contains("Day or ""every"" expected." & vbLf & vbLf & "#note 2 30"))
                ' The command is not known and does not start with "#-", so it counts as unknown.
                Open("#past 1 2" & vbLf & "#snooze 5" & vbLf)
                Assert.True(Form1.err)
                Assert.Contains(Messages, Function(m) m.Contains("Unknown command." & vbLf & vbLf & "#snooze 5"))
            End Sub)
    End Sub

    <Fact>
    Public Sub CHOPReadsQuotedAndPlainTokensToTheEnd()
        Run(Sub()
                Dim a As String = ""
                Form1.com = "  #font ""tahoma bold"" 9.5" & vbLf
                Form1.CHOP("*reset*")
                Form1.CHOP(a)
                Assert.Equal("#font", a)
                ' ocompos is 1-based, so skipping the two leading spaces puts the first token at
                ' 3.
                Assert.Equal(3, Form1.ocompos)
                Form1.CHOP(a)
                Assert.Equal("tahoma bold", a)
                Form1.CHOP(a)
                Assert.Equal("9.5", a)
                ' The trailing line break is skipped as white space, and the end of com gives "".
                Form1.CHOP(a)
                Assert.Equal("", a)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnEveryNoteShowsOnItsWeekdaysUpToItsToDate()
        Run(Sub()
                Dim d As Date = Date.Today
                Dim last As Date = d.AddDays(9)
                ' The names come from DayOfWeek, which matches the default days array. Today's
                ' weekday recurs at 7 and the weekday two days ahead recurs at 9. Day 9 equals the
                ' "to" date, and shows drops only days after it, so day 9 still appears.
                Open("#note every " & d.DayOfWeek.ToString & "/" & d.AddDays(2).DayOfWeek.ToString & " to " & last.Year & " " & last.Month & " " & last.Day & vbLf & "Gym" & vbLf)
                Dim shown As New List(Of String)
                For Each m As Match In Regex.Matches(Form1.RichTextBox1.Text, "\d{4}-\d\d-\d\d")
                    shown.Add(m.Value)
                Next
                Assert.Equal({0, 2, 7, 9}.Select(Function(k) d.AddDays(k).ToString("yyyy-MM-dd")), shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub FollowSelectsTheNoteUnderTheEditorsCaret()
        Run(Sub()
                Open("#note " & Today(0) & vbLf & "first" & vbLf & "#note " & Today(1) & vbLf & "second" & vbLf)
                ' follow takes the text from the '#' before the caret up to the next '#', trimmed
                ' and in lower case. That equals the second note's key, so its entry is selected.
                Edit(Form1.data, Form1.data.IndexOf("second"))
                Form1.follow()
                Assert.Equal("second", Form1.RichTextBox1.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub FollowFindsNothingAfterASaveThatReportsAFault()
        Run(Sub()
                Open("#note " & Today(0) & vbLf & "first" & vbLf & "#note " & Today(1) & vbLf & "second" & vbLf)
                Edit("#bogus" & vbLf & Form1.data, 30)
                Form3.Button1.PerformClick()
                ' The unknown #bogus sets err, so ladda skips display after clearing entries.
                Assert.True(Form1.err And Form3.Visible)
                ' With entries empty, no key matches, and nothing is selected.
                Form1.follow()
                Assert.Equal("", Form1.RichTextBox1.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitFromTheTrayMenuTakesTheTrayIconAlong()
        Run(Sub()
                Open(Nothing)
                Dim gone As Boolean = False
                ' FormClosed disposes NotifyIcon1, which raises Disposed.
                AddHandler Form1.NotifyIcon1.Disposed, Sub() gone = True
                Form1.ExitToolStripMenuItem.PerformClick()
                Assert.True(gone)
            End Sub)
    End Sub

    <Fact>
    Public Sub AdjusttimeMovesEachTimeAroundMidnight()
        Run(Sub()
                Dim t As String = "at 23:59 and 0:00"
                Form1.adjusttime(t, True)
                ' 23:59 plus one is (1439 + 1) mod 1440 = 0, and 0:00 becomes 1, padded as 00:01.
                Assert.Equal("at 00:00 and 00:01", t)
                Form1.adjusttime(t, False)
                ' Minus adds 1439: 0 becomes 1439, which is 23:59, and 1 becomes 1440 mod 1440 =
                ' 0.
                Assert.Equal("at 23:59 and 00:00", t)
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckStaysInTheTrayUnlessANoteIsShownForToday()
        Run(Sub()
                ' Form1_Shown hides the window in a check run only when no note shows for today,
                ' that is, when no entry has k = 0.
                Open("#note " & Today(1) & vbLf & "later" & vbLf, True)
                Application.DoEvents()
                Assert.False(Form1.Visible)
                Open("#note " & Today(0) & vbLf & "now" & vbLf, True)
                Application.DoEvents()
                Assert.True(Form1.Visible)
            End Sub)
    End Sub
End Class
