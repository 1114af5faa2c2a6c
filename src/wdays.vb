Public Class wdays

    ''' <summary>
    ''' A button for each name in Form1.days: the weekdays, "day" and "workday".
    ''' </summary>
    Private Sub wdays_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        For i As Integer = 0 To 8
            Dim b As New Button
            b.BackColor = Color.White
            b.Size = New Size(90, 23)
            b.Text = Form1.days(i)
            AddHandler b.Click, AddressOf Day_Click
            FlowLayoutPanel1.Controls.Add(b)
        Next
    End Sub

    Private Sub Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form3.insert(CType(sender, Button).Text, False)
        Me.Close()
    End Sub
End Class
