Public Class Form9

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
    End Sub

    ''' <summary>
    ''' Inserts the note at the editor's caret; "Every year" leaves the year out.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d As Date = DateTimePicker1.Value
        Form3.insert("#note " & If(CheckBox1.Checked, "", d.Year & " ") & d.Month & " " & d.Day & vbLf & TextBox1.Text & vbLf, False)
        Me.Close()
    End Sub
End Class
