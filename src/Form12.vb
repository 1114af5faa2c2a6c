Imports System.Drawing.Text
Public Class Form12

    Private Sub Form12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        ' No button here sets another result, so closing always reports Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel 'replaces of balueless info on window closing
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.FontDialog1.Font = Form1.fh 'sets default font
        sel(".dates ")
    End Sub

    ''' <summary>
    ''' typ must be " " or a dot name with a trailing space.
    ''' </summary>
    Sub sel(ByVal typ As String)
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then  'this may take time, so "if result.ok" avoids imminent stores of data
            ' ".dates " gives #font.dates "Tahoma" 9.5, and " " gives #font "Tahoma" 9.5.
            Form3.insert("#font" & typ & """" & FontDialog1.Font.Name & """ " & FontDialog1.Font.SizeInPoints.ToString, False) 'use kind of '#font.dates "Tahoma" 9.5'
            Dim sts As String = ""
            If FontDialog1.Font.Bold Then sts = "b/"
            If FontDialog1.Font.Italic Then sts = sts & "i/"
            If FontDialog1.Font.Underline Then sts = sts & "u/"
            If FontDialog1.Font.Strikeout Then sts = sts & "s/"
            ' Bold italic adds " b/i/".
            If Not sts = "" Then Form3.insert(" " & sts, False) 'use kind of "/b/i/s"
            Form3.insert(vbLf, False)
            ' Steps back over the line feed added above.
            Form3.RichTextBox1.SelectionStart = Form3.RichTextBox1.SelectionStart - 1
            Form3.markthisnote()

        End If
        ' Runs on Cancel too, so either choice closes this window.
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.FontDialog1.Font = Form1.f0 'sets default font
        sel(" ")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.FontDialog1.Font = Form1.f2 'sets default font
        sel(".hot ")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' f1 pairs with cold and f2 with hot, matching Shown.
        Me.FontDialog1.Font = Form1.f1 'sets default font
        sel(".cold ")
    End Sub

    Private Sub Form12_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Button2.Focus()
        ' A later match wins, so cold beats hot and dates. Normal has no test.
        If Form3.RichTextBox1.SelectedText.Contains("#font.dates ") Then Me.Button1.Focus()
        If Form3.RichTextBox1.SelectedText.Contains("#font.hot ") Then Me.Button3.Focus()
        If Form3.RichTextBox1.SelectedText.Contains("#font.cold ") Then Me.Button4.Focus()

        Me.Button4.ForeColor = System.Drawing.ColorTranslator.FromHtml("#77A0D6")
        Me.Button3.ForeColor = System.Drawing.ColorTranslator.FromHtml(Form1.fc2)
        Me.Button1.Font = Form1.fh 'sets default font
        Me.Button2.Font = Form1.f0 'sets default font
        Me.Button3.Font = Form1.f2 'sets default font
        Me.Button4.Font = Form1.f1 'sets default font
    End Sub
End Class
