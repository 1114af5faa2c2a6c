Public Class Form5

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Button13.Text = Year(Now).ToString
        Button14.Text = (Year(Now) + 1).ToString
    End Sub

    ''' <summary>
    ''' Button1 to Button12 put their month's number in place of the editor's selection.
    ''' </summary>
    Private Sub Month_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click
        Form3.insert(Mid(CType(sender, Button).Name, 7), True)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button13 and Button14 put their year in; the month is picked next.
    ''' </summary>
    Private Sub Year_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click, Button14.Click
        Form3.insert(CType(sender, Button).Text, True)
        Button13.Visible = False
        Button14.Visible = False
    End Sub
End Class
