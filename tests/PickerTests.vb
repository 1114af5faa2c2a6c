''' <summary>
''' The pickers that the editor opens insert their text at its caret.
''' </summary>
Public Class PickerTests

    <Fact>
    Public Sub DayPickerInsertsANoteWithOrWithoutTheYear()
        ' Open(Nothing) starts the main window with no data file written, and Edit leaves the
        ' caret at 0, ahead of "x".
        Run(Sub()
                Open(Nothing)
                Edit("x")
                Form3.Button3.PerformClick()
                MyProject.Forms.Form4.MonthCalendar1.SetDate(New Date(2030, 3, 4))
                ' Each note ends in a line break and the caret stays after it, so the second note
                ' lands between the first and "x".
                MyProject.Forms.Form4.Button1.PerformClick()
                Form3.Button3.PerformClick()
                MyProject.Forms.Form4.MonthCalendar1.SetDate(New Date(2030, 5, 6))
                MyProject.Forms.Form4.Button2.PerformClick()
                Assert.Equal("#note 2030 3 4" & vbLf & "#note 5 6" & vbLf & "x", Form3.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub MonthPickerPutsTheYearThenTheMonthInPlaceOfTheDate()
        Run(Sub()
                Open(Nothing)
                Edit("")
                Form3.Button4.PerformClick()
                MyProject.Forms.Form5.Button13.PerformClick()
                Assert.False(MyProject.Forms.Form5.Button14.Visible)
                MyProject.Forms.Form5.Button3.PerformClick()
                ' The expected text uses Year(Now), so the test holds in any year; the month is
                ' followed by a space.
                Assert.Equal("#note " & Year(Now) & " 3 ", Form3.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WeekdayPickerInsertsADayNameAndLeavesTheKeysToTheEditor()
        Run(Sub()
                Open(Nothing)
                ' Caret 11 is the end of "#note every", so the typed space follows "every".
                Edit("#note every", 11)
                Type(" "c)
                Assert.True(Form3.RichTextBox1.Focused)
                CType(MyProject.Forms.wdays.FlowLayoutPanel1.Controls(1), Button).PerformClick()
                ' Type sends "/" through the editor's key handler while the weekday list is open;
                ' the handler leaves it to be inserted.
                Type("/"c)
                Assert.True(MyProject.Forms.wdays.Visible And Form3.RichTextBox1.Focused)
                Assert.Equal("#note every Monday/", Form3.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AddNoteInsertsTheNoteAndItsText()
        Run(Sub()
                Open(Nothing)
                Edit("")
                Form3.Button10.PerformClick()
                MyProject.Forms.Form9.DateTimePicker1.Value = New Date(2030, 3, 4)
                MyProject.Forms.Form9.CheckBox1.Checked = True
                MyProject.Forms.Form9.TextBox1.Text = "Lunch"
                MyProject.Forms.Form9.Button1.PerformClick()
                ' With CheckBox1 checked, the expected note has no year, and TextBox1's text
                ' follows on its own line.
                Assert.Equal("#note 3 4" & vbLf & "Lunch" & vbLf, Form3.RichTextBox1.Text)
            End Sub)
    End Sub
End Class
