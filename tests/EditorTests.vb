''' <summary>
''' The editor's own jobs, through Form3 as Form1's Edit button opens it.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub SaveWritesTheFileAndReloadsTheMainWindow()
        Run(Sub()
                Open(Nothing)
                Edit("#note " & Today(0) & vbLf & "Dentist" & vbLf)
                Form3.Button1.PerformClick()
                Assert.Equal(Form3.RichTextBox1.Text, IO.File.ReadAllText(Form1.settings))
                Assert.Equal(Form3.RichTextBox1.Text, Form1.data)
                ' display ends the day header and each note text with a line break, so the saved
                ' note's text appears on a line of its own.
                Assert.Contains(vbLf & "Dentist" & vbLf, Form1.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveBacksUpTheTextAsItWasWhenAnEditKeepsTheLength()
        Run(Sub()
                Dim before As String = "#note 1 2" & vbLf & "x" & vbLf
                Open(before)
                ' Changing 2 to 3 keeps the text the same length, yet the backup must still hold
                ' the text from before the edit.
                Edit("#note 1 3" & vbLf & "x" & vbLf)
                Form3.Button1.PerformClick()
                Assert.Equal(before, IO.File.ReadAllText(Form1.autobak))
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchFindsTheNextMatchAndWraps()
        Run(Sub()
                Open(Nothing)
                Edit("ab x ab x ab")
                Form3.TextBox1.Text = "AB"
                Dim found As New List(Of Integer)
                For i As Integer = 1 To 3
                    Form3.Button6.PerformClick()
                    found.Add(Form3.RichTextBox1.SelectionStart)
                Next
                ' The lower-case text holds the upper-case query at 0, 5 and 10, so the search
                ' ignores case, and the third search wraps past the end back to 0.
                Assert.Equal({5, 10, 0}, found)
            End Sub)
    End Sub

    <Fact>
    Public Sub MarkThisOneThenDeleteMarkedRemovesOneNote()
        Run(Sub()
                Open(Nothing)
                ' Offset 14 lies inside the second command, which starts at 12 after "#note 1 2",
                ' a line break, "a" and another line break. Deleting the mark must remove that
                ' note and its text and leave #past.
                Edit("#note 1 2" & vbLf & "a" & vbLf & "#note 3 4" & vbLf & "b" & vbLf & "#past 1 2", 14)
                Form3.Button11.PerformClick()
                Form3.Button12.PerformClick()
                Assert.Equal("#note 1 2" & vbLf & "a" & vbLf & "#past 1 2", Form3.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub MarkThisOneMarksTheCommandUnderTheCaretAfterAnEarlierMark()
        Run(Sub()
                Open(Nothing)
                ' Offset 52 lies in "Second note", and the mark runs from that note's '#' at 37 up
                ' to the '#' of #past at 62, so the blank line is included.
                Edit("My reminders" & vbLf & "#note 12 14" & vbLf & "First note" & vbLf & vbLf & "#note 12 20" & vbLf & "Second note" & vbLf & vbLf & "#past 1 30" & vbLf & "#future 30" & vbLf, 52)
                Form3.Button11.PerformClick()
                Assert.Equal("#note 12 20" & vbLf & "Second note" & vbLf & vbLf, Form3.RichTextBox1.SelectedText)
                ' After Down, the caret is expected on the #future line, and the second mark must
                ' take the command there rather than keep the earlier selection.
                Press(Keys.Down)
                Form3.Button11.PerformClick()
                Assert.Equal("#future 30" & vbLf, Form3.RichTextBox1.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub HotColdAndNormalSetAndClearTheFirstCharacter()
        Run(Sub()
                Open(Nothing)
                Edit("#note 1 2" & vbLf & "abc" & vbLf)
                ' Each button replaces the leading mark instead of adding a second one: ! becomes
                ' ' and then goes away. These are the characters that readnote turns into kinds 1
                ' and 2.
                Form3.Button19.PerformClick()
                Assert.Equal("#note 1 2" & vbLf & "!abc" & vbLf, Form3.RichTextBox1.Text)
                Form3.Button20.PerformClick()
                Assert.Equal("#note 1 2" & vbLf & "'abc" & vbLf, Form3.RichTextBox1.Text)
                Form3.Button21.PerformClick()
                Assert.Equal("#note 1 2" & vbLf & "abc" & vbLf, Form3.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PastedTextAndPlainTakeTheEditorsOwnFontAndColour()
        Run(Sub()
                Open(Nothing)
                Edit("ab", 1)
                Dim box As RichTextBox = Form3.RichTextBox1
                ' The pasted RTF is red and bold, but the pasted text must take the box's own
                ' colour and font. The caret ends at 4, after "a" and the three pasted letters.
                box.SelectedRtf = "{\rtf1\ansi{\colortbl;\red255\green0\blue0;}\cf1\b RED\b0}"
                Assert.Equal("aREDb", box.Text)
                Assert.Equal(4, box.SelectionStart)
                box.Select(2, 1)
                Assert.Equal(box.ForeColor.ToArgb, box.SelectionColor.ToArgb)
                Assert.Equal(box.Font, box.SelectionFont)
                box.SelectionColor = Color.Red
                box.Select(3, 0)
                ' Plain must clear the red set on offset 2 and leave the caret where it was, at 3.
                Form3.Button2.PerformClick()
                Assert.Equal(3, box.SelectionStart)
                box.Select(2, 1)
                Assert.Equal(box.ForeColor.ToArgb, box.SelectionColor.ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub SortOrdersNotesByDateAndLeavesAFaultyTextAsItWas()
        Run(Sub()
                Open(Nothing)
                Edit("x" & vbLf & "#note 2030 1 1" & vbLf & "c" & vbLf & "#note 5 1" & vbLf & "b" & vbLf & "#note 2 1" & vbLf & "a" & vbLf & "#past 1 2" & vbLf)
                Form3.Button7.PerformClick()
                ' The leading x and the trailing #past keep their places, the yearless notes 5 1
                ' and 2 1 come out in month order, and the 2030 note stays ahead of them.
                Assert.Equal("x" & vbLf & "#note 2030 1 1" & vbLf & "c" & vbLf & "#note 2 1" & vbLf & "a" & vbLf & "#note 5 1" & vbLf & "b" & vbLf & "#past 1 2" & vbLf, Form3.RichTextBox1.Text)
                ' Month 13 fails readnote's 1 to 12 check, so sorting must report that fault and
                ' leave the text unchanged.
                Dim bad As String = "#note 5 1" & vbLf & "b" & vbLf & "#note 13 1" & vbLf & "a" & vbLf
                Form3.RichTextBox1.Text = bad
                Form3.Button7.PerformClick()
                Assert.Equal(bad, Form3.RichTextBox1.Text)
                Assert.Contains(Messages, Function(m) m.Contains("Month, year or ""every"" expected."))
            End Sub)
    End Sub

    <Fact>
    Public Sub TypingNoteInsertsTodaySelected()
        Run(Sub()
                Open(Nothing)
                Edit("#note", 5)
                Type(" "c)
                ' The date has no leading zeros, in the form that readnote reads with Val.
                Dim d As String = Year(Now) & " " & Month(Now) & " " & DateAndTime.Day(Now)
                Assert.Equal("#note " & d, Form3.RichTextBox1.Text)
                Assert.Equal(d, Form3.RichTextBox1.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub TypingAlarmInsertsTheTimeSelected()
        Run(Sub()
                Open(Nothing)
                Edit("*alarm", 6)
                Type(" "c)
                Assert.Matches("^\*alarm \d\d:\d\d$", Form3.RichTextBox1.Text)
                ' "*alarm " is seven characters long, so the selection must be exactly the
                ' inserted HH:MM time.
                Assert.Equal(Form3.RichTextBox1.Text.Substring(7), Form3.RichTextBox1.SelectedText)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlusAndMinusChangeTheTimesOfTheNoteUnderTheCaret()
        Run(Sub()
                Open(Nothing)
                ' Offset 12 lies in "meet 9:59", so only the first note's time moves. Plus gives
                ' 9*60+59+1 = 600, which is 10:00.
                Edit("#note 1 2" & vbLf & "meet 9:59" & vbLf & "#note 1 3" & vbLf & "9:59" & vbLf, 12)
                Form3.Button18.PerformClick()
                Assert.Equal("#note 1 2" & vbLf & "meet 10:00" & vbLf & "#note 1 3" & vbLf & "9:59" & vbLf, Form3.RichTextBox1.Text)
                ' Each minus adds 1439 modulo 1440: 600 becomes 599 and then 598, which is 09:58
                ' with the hour padded by tva.
                Form3.Button17.PerformClick()
                Form3.Button17.PerformClick()
                Assert.StartsWith("#note 1 2" & vbLf & "meet 09:58" & vbLf, Form3.RichTextBox1.Text)
            End Sub)
    End Sub
End Class
