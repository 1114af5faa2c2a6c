Public Class Form4

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
    End Sub

    ''' <summary>
    ''' Inserts a #note line for the picked day at the editor's caret, without the year for a
    ''' note of every year.
    ''' </summary>
    Sub pick(ByVal year As Boolean)
        Dim d As Date = MonthCalendar1.SelectionStart
        Form3.insert("#note " & If(year, d.Year & " ", "") & d.Month & " " & d.Day & vbLf, False)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        pick(True)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pick(False)
    End Sub
End Class
