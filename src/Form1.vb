Public Class Form1

    ''' <summary>
    ''' One #note of the data file. year is 0 for every year and month 0 for every month (every
    ''' notes only). every holds the weekday names of an every note, Nothing for a dated note, and
    ''' last its "to" date. kind is 0 for normal, 1 for hot (!) and 2 for cold ('). key is the
    ''' whole command in lower case, as follow finds it in the editor.
    ''' </summary>
    Structure note
        Dim year, month, day, kind, start As Integer
        Dim every() As String
        Dim last As Date
        Dim text, key As String
    End Structure

    ''' <summary>
    ''' check is set by a "check" argument. settings is the data file, data its text as last
    ''' loaded and ticks its write time then. com is the text being parsed in lower case; compos is
    ''' where CHOP reads next and ocompos where the token it read last starts, both 1-based.
    ''' </summary>
    Public check As Boolean = False
    Public settings As String = datafile()
    Public data As String = ""
    Public ticks As Long
    Public backup As Boolean = False
    Public err As Boolean = False
    Public com As String = ""
    Public compos As Integer = 1
    Public ocompos As Integer = 1
    Public days(8) As String
    Public f0, f1, f2, fh As Font
    Public fc2 As String = "Red"
    Public mm As Integer = -1
    Public koll As Integer = -1
    Public edtop, edleft, edwidth, edheight As Integer
    Dim past, hotpast, highlight, future, cmdpos As Integer
    Dim words(4) As String
    Dim weekpre As String
    Dim hastoday As Boolean
    Dim notes As New List(Of note)
    ' Each shown note: its index in notes, and the start and length of its text in RichTextBox1.
    Dim entries As New List(Of Integer())
    Const white As String = " " & vbTab & vbCr & vbLf

    Private Function datafile() As String
        Dim f As String = ""
        For Each a As String In My.Application.CommandLineArgs
            If a.ToLower = "check" Then
                check = True
            ElseIf f = "" Then
                f = a
            End If
        Next
        ' Without an argument the file is named as the editor's title, in the documents folder.
        If f = "" Then f = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Form3.Text)
        Return f
    End Function

    Public ReadOnly Property autobak() As String
        Get
            Return settings & ".bak"
        End Get
    End Property

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window positions file holds Form1's bounds, then the editor's.
        Try
            Dim w() As String = IO.File.ReadAllLines(settings & ".pos")
            Me.Bounds = New Rectangle(w(1), w(0), w(2), w(3))
            edtop = w(4) : edleft = w(5) : edwidth = w(6) : edheight = w(7)
        Catch ex As Exception
            edtop = Form3.Top : edleft = Form3.Left : edwidth = Form3.Width : edheight = Form3.Height
        End Try
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.Visible = True
        ladda()
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A check run stays in the tray unless a note is shown for today.
        If check And Not hastoday Then Hide()
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        writewinpos()
        ' Mono's NotifyIcon does not join the form's components, so it is disposed here.
        NotifyIcon1.Dispose()
    End Sub

    Public Sub writewinpos()
        Dim b As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
        Try
            IO.File.WriteAllText(settings & ".pos", String.Join(vbLf, New Integer() {b.Top, b.Left, b.Width, b.Height, edtop, edleft, edwidth, edheight}))
        Catch ex As Exception
        End Try
    End Sub

    Public Sub pop()
        Me.Show()
        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
        Me.BringToFront()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form3.Show()
        Form3.BringToFront()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.RichTextBox1.Text = RichTextBox1.Text
        Form2.Show()
        Form2.BringToFront()
    End Sub

    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        pop()
    End Sub

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ladda()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        follow()
    End Sub

    ''' <summary>
    ''' Reads the next token of com into a: a word up to the next space or line break, or the
    ''' text between double quotes. a is "" at the end. CHOP("*reset*") starts over at 1.
    ''' </summary>
    Public Sub CHOP(ByRef a As String)
        If a = "*reset*" Then
            compos = 1
            Exit Sub
        End If
        While compos <= com.Length AndAlso InStr(white, com.Chars(compos - 1)) > 0
            compos += 1
        End While
        ocompos = compos
        If compos > com.Length Then
            a = ""
        ElseIf com.Chars(compos - 1) = """" Then
            Dim q As Integer = InStr(compos + 1, com, """")
            If q = 0 Then q = com.Length + 1
            a = Mid(com, compos + 1, q - compos - 1)
            compos = q + 1
        Else
            Do
                compos += 1
            Loop Until compos > com.Length OrElse InStr(white, com.Chars(compos - 1)) > 0
            a = Mid(com, ocompos, compos - ocompos)
        End If
    End Sub

    ''' <summary>
    ''' Reads the next token as CHOP does, but only from the command's own line; else a is "".
    ''' </summary>
    Private Sub CHOPline(ByRef a As String)
        Dim p As Integer = compos
        CHOP(a)
        If InStr(Mid(com, p, ocompos - p), vbLf) > 0 Then
            a = ""
            compos = p
        End If
    End Sub

    ''' <summary>
    ''' The token a that CHOP read last, in the case that the data file writes it.
    ''' </summary>
    Private Function orig(ByVal a As String) As String
        If Mid(com, ocompos, 1) = """" Then Return Mid(data, ocompos + 1, a.Length)
        Return Mid(data, ocompos, a.Length)
    End Function

    Private Function isnum(ByVal a As String) As Boolean
        Return a <> "" AndAlso a.Trim("0123456789".ToCharArray) = ""
    End Function

    Private Function number() As Integer
        Dim a As String = ""
        CHOP(a)
        If Not isnum(a) Then fault("Number expected.")
        Return Val(a)
    End Function

    ''' <summary>
    ''' Reports the first fault of a load, with the line of the command at cmdpos.
    ''' </summary>
    Private Sub fault(ByVal mess As String)
        If Not err Then MsgBox("Error in " & settings & ": " & mess & vbLf & vbLf & Split(Mid(data, cmdpos), vbLf)(0))
        err = True
    End Sub

    Public Sub ladda()
        Dim a As String = ""
        data = ""
        If IO.File.Exists(settings) Then data = My.Computer.FileSystem.ReadAllText(settings)
        ticks = My.Computer.FileSystem.GetFileInfo(settings).LastWriteTimeUtc.Ticks
        err = False
        ' The values of the editor's starter text stand for the settings that the file leaves out.
        past = 1 : hotpast = 30 : highlight = 7 : future = 357 : weekpre = "w"
        days = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "day", "workday"}
        words = {"Today!", "Tomorrow.", "days left.", "days ago.", "Yesterday."}
        f0 = RichTextBox1.Font : f1 = f0 : f2 = f0 : fh = f0
        ' entries points into notes, and display, which rebuilds it, is skipped on a fault.
        notes.Clear()
        entries.Clear()
        com = data.ToLower
        cmdpos = InStr(com, "#")
        While cmdpos > 0 And Not err
            compos = cmdpos
            CHOP(a)
            Select Case a
                Case "#note"
                    readnote()
                Case "#past"
                    past = number()
                    hotpast = number()
                Case "#highlight"
                    highlight = number()
                Case "#future"
                    future = number()
                Case "#days"
                    For i As Integer = 0 To 6
                        CHOP(a)
                        If a = "" Or a.StartsWith("#") Then fault("Seven day names expected.")
                        days(i) = orig(a)
                    Next
                Case "#words"
                    For i As Integer = 0 To 4
                        CHOP(a)
                        words(i) = orig(a)
                    Next
                Case "#weeknumbers"
                    CHOP(a)
                    weekpre = orig(a)
                Case "#font", "#font.dates", "#font.hot", "#font.cold"
                    readfont(a)
                Case "#alarmtimeout", "#addto"
                Case Else
                    If Not a.StartsWith("#-") Then fault("Unknown command.")
            End Select
            cmdpos = InStr(compos, com, "#")
        End While
        ' Weekday names are checked at the end, since #days may follow the notes.
        For Each n As note In notes
            If n.every IsNot Nothing Then
                For Each w As String In n.every
                    If Not ("/" & String.Join("/", days).ToLower & "/").Contains("/" & w & "/") And Not err Then
                        cmdpos = n.start
                        fault("Unknown weekday: " & w & ".")
                    End If
                Next
            End If
        Next
        If Not err Then display()
    End Sub

    ''' <summary>
    ''' #note [YYYY] MM DD or #note [YYYY] [MM] every day|workday|weekday[/weekday...] [to YYYY MM DD].
    ''' The text runs from the next line to the next '#'.
    ''' </summary>
    Private Sub readnote()
        Dim n As New note
        Dim a As String = ""
        n.start = cmdpos
        CHOP(a)
        If isnum(a) AndAlso Val(a) > 2010 Then
            n.year = Val(a)
            CHOP(a)
        End If
        If a <> "every" Then
            If Not isnum(a) OrElse Val(a) < 1 OrElse Val(a) > 12 Then fault("Month, year or ""every"" expected.") : Exit Sub
            n.month = Val(a)
            CHOP(a)
        End If
        If a = "every" Then
            CHOP(a)
            If a = "" Or a.Contains("#") Then fault("Weekday expected.") : Exit Sub
            n.every = a.Split("/"c, ","c)
            CHOPline(a)
            If a = "to" Then
                Try
                    n.last = New Date(number(), number(), number())
                Catch ex As Exception
                    fault("Date expected after ""to"".") : Exit Sub
                End Try
            End If
        ElseIf isnum(a) AndAlso Val(a) >= 1 AndAlso Val(a) <= Date.DaysInMonth(2000, n.month) Then
            n.day = Val(a)
        Else
            fault("Day or ""every"" expected.") : Exit Sub
        End If
        Dim slut As Integer = InStr(compos, com, "#")
        If slut = 0 Then slut = com.Length + 1
        Dim p As Integer = InStr(compos, com, vbLf)
        n.text = ""
        If p > 0 And p < slut Then n.text = Mid(data, p + 1, slut - p - 1).Trim
        If n.text.StartsWith("!") Then n.kind = 1
        If n.text.StartsWith("'") Then n.kind = 2
        If n.kind > 0 Then n.text = n.text.Substring(1)
        n.key = Mid(com, n.start, slut - n.start).Trim
        notes.Add(n)
    End Sub

    ''' <summary>
    ''' #font[.dates|.hot|.cold] "Name" size [b/][i/][u/][s/], as Form12.sel writes it.
    ''' </summary>
    Private Sub readfont(ByVal typ As String)
        Dim a As String = ""
        Dim st As FontStyle = FontStyle.Regular
        CHOP(a)
        Dim name As String = orig(a)
        CHOP(a)
        Dim size As Single = Val(Strings.Replace(a, ",", "."))
        If size <= 0 Then fault("Font size expected.") : Exit Sub
        CHOPline(a)
        If a.Contains("b/") Then st = st Or FontStyle.Bold
        If a.Contains("i/") Then st = st Or FontStyle.Italic
        If a.Contains("u/") Then st = st Or FontStyle.Underline
        If a.Contains("s/") Then st = st Or FontStyle.Strikeout
        Dim f As New Font(name, size, st)
        If typ = "#font" Then f0 = f
        If typ = "#font.dates" Then fh = f
        If typ = "#font.hot" Then f2 = f
        If typ = "#font.cold" Then f1 = f
    End Sub

    Private Function shows(ByVal n As note, ByVal d As Date, ByVal k As Integer) As Boolean
        If k < -If(n.kind = 1, hotpast, past) Then Return False
        If n.year <> 0 And n.year <> d.Year Then Return False
        If n.month <> 0 And n.month <> d.Month Then Return False
        If n.every Is Nothing Then Return n.day = d.Day
        If n.last <> Nothing And d > n.last Then Return False
        Dim w As Integer = d.DayOfWeek
        For Each a As String In n.every
            If a = days(w).ToLower Or a = days(7).ToLower Then Return True
            If a = days(8).ToLower And w >= 1 And w <= 5 Then Return True
        Next
        Return False
    End Function

    Private Function add(ByVal s As String, ByVal f As Font, ByVal c As Color) As Integer
        Dim p As Integer = RichTextBox1.TextLength
        RichTextBox1.AppendText(s)
        RichTextBox1.Select(p, s.Length)
        RichTextBox1.SelectionFont = f
        RichTextBox1.SelectionColor = c
        Return p
    End Function

    ''' <summary>
    ''' Lists each day from today - #past to today + #future that has a note, with its notes.
    ''' </summary>
    Private Sub display()
        RichTextBox1.Clear()
        entries.Clear()
        mm = -1
        hastoday = False
        Dim bold As New Font(fh, fh.Style Or FontStyle.Bold)
        For k As Integer = -Math.Max(past, hotpast) To future
            Dim d As Date = Date.Today.AddDays(k)
            Dim head As Boolean = False
            For i As Integer = 0 To notes.Count - 1
                If shows(notes(i), d, k) Then
                    If Not head Then
                        Dim h As String = days(d.DayOfWeek) & " " & d.ToString("yyyy-MM-dd")
                        ' The ISO week is that of the Thursday in the same Monday-Sunday week.
                        If weekpre <> "" Then h &= " " & weekpre & ((d.AddDays(3 - (d.DayOfWeek + 6) Mod 7).DayOfYear - 1) \ 7 + 1)
                        If k = 0 Then h &= " " & words(0)
                        If k = 1 Then h &= " " & words(1)
                        If k > 1 Then h &= " " & k & " " & words(2)
                        If k < -1 Then h &= " " & -k & " " & words(3)
                        If k = -1 Then h &= " " & words(4)
                        add(h & vbLf, If(k >= 0 And k <= highlight, bold, fh), Color.Black)
                        head = True
                    End If
                    Dim t As String = Regex.Replace(notes(i).text, "\*(\d{4})", Function(m As Match) (d.Year - m.Groups(1).Value).ToString)
                    Dim c As Color = Color.Black
                    Dim f As Font = f0
                    If notes(i).kind = 1 Then c = ColorTranslator.FromHtml(fc2) : f = f2
                    If notes(i).kind = 2 Then c = ColorTranslator.FromHtml("#77A0D6") : f = f1
                    entries.Add({i, add(t, f, c), t.Length})
                    add(vbLf, f0, Color.Black)
                    If k = 0 Then hastoday = True
                End If
            Next
            If head Then add(vbLf, f0, Color.Black)
        Next
        RichTextBox1.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Selects in RichTextBox1 the first shown entry of the note under the editor's caret.
    ''' </summary>
    Public Sub follow()
        Dim p As Integer = Form3.RichTextBox1.SelectionStart
        If p = koll Then Exit Sub
        koll = p
        com = Form3.RichTextBox1.Text.ToLower
        Dim b As Integer = 0
        If com <> "" Then b = InStrRev(com, "#", Math.Min(p + 1, com.Length))
        Dim e As Integer = InStr(b + 1, com, "#")
        If e = 0 Then e = com.Length + 1
        Dim key As String = ""
        If b > 0 Then key = Mid(com, b, e - b).Trim
        For Each s As Integer() In entries
            If notes(s(0)).key = key Then
                If s(1) <> mm Then
                    RichTextBox1.Select(s(1), s(2))
                    RichTextBox1.ScrollToCaret()
                End If
                mm = s(1)
                Exit Sub
            End If
        Next
        mm = -1
    End Sub

    ''' <summary>
    ''' n as two digits, as in HH:MM.
    ''' </summary>
    Public Function tva(ByVal n As Integer) As String
        Return n.ToString("00")
    End Function

    ''' <summary>
    ''' Moves every H:MM or HH:MM time in text one minute later (plus) or earlier, around midnight.
    ''' </summary>
    Public Sub adjusttime(ByRef text As String, ByVal plus As Boolean)
        text = Regex.Replace(text, "(?<!\d)(\d{1,2}):(\d\d)(?!\d)",
            Function(m As Match)
                Dim h As Integer = m.Groups(1).Value
                Dim t As Integer = m.Groups(2).Value
                If h > 23 Or t > 59 Then Return m.Value
                t = (h * 60 + t + If(plus, 1, 1439)) Mod 1440
                Return tva(t \ 60) & ":" & tva(t Mod 60)
            End Function)
    End Sub
End Class
