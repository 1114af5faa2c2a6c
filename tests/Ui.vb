''' <summary>
''' Runs each test on one thread with a message loop, where the program's default instances
''' live, and answers each message box that a test opens with Answer, keeping its texts.
''' </summary>
Module Ui
    Public Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private host As Form

    Sub Run(ByVal body As Action)
        If host Is Nothing Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim t As New Threading.Thread(
                Sub()
                    host = New Form
                    Dim handle As IntPtr = host.Handle
                    Dim timer As New Timer With {.Interval = 50}
                    AddHandler timer.Tick, AddressOf answerboxes
                    timer.Start()
                    ready.Set()
                    Application.Run()
                End Sub)
            t.SetApartmentState(Threading.ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
            ' The forms close and the loop ends before the runner unloads the tests, so no
            ' finalizer of a form runs after its thread is gone.
            AddHandler AppDomain.CurrentDomain.DomainUnload,
                Sub()
                    host.Invoke(Sub()
                                    closeforms()
                                    host.Dispose()
                                    Application.ExitThread()
                                End Sub)
                    t.Join(5000)
                End Sub
        End If
        host.Invoke(body)
    End Sub

    Private Sub answerboxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If f.GetType.Name = "MessageBoxForm" Then
                For Each fi As Reflection.FieldInfo In f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If fi.FieldType Is GetType(String) AndAlso fi.GetValue(f) IsNot Nothing Then Messages.Add(fi.GetValue(f))
                Next
                f.DialogResult = Answer
            End If
        Next
    End Sub

    Private Sub closeforms()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If f IsNot host Then f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Starts the program's main window afresh on a data file holding text (none for Nothing).
    ''' </summary>
    Sub Open(ByVal text As String, Optional ByVal check As Boolean = False)
        closeforms()
        Messages.Clear()
        Answer = DialogResult.Yes
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath, "calendar-test-" & Guid.NewGuid.ToString & ".txt")
        If text IsNot Nothing Then IO.File.WriteAllText(file, text)
        Form1.settings = file
        Form1.check = check
        Form1.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens the editor as Form1's Edit button does, on text, with the caret at caret.
    ''' </summary>
    Sub Edit(ByVal text As String, Optional ByVal caret As Integer = 0)
        Form1.Button1.PerformClick()
        Form3.RichTextBox1.Text = text
        Form3.RichTextBox1.Select(caret, 0)
    End Sub

    ''' <summary>
    ''' Types c at the editor's caret as a key press does: the handler may take the key.
    ''' </summary>
    Sub Type(ByVal c As Char)
        Dim e As New KeyPressEventArgs(c)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form3.RichTextBox1, {e})
        If e.KeyChar <> Chr(0) Then Form3.RichTextBox1.SelectedText = e.KeyChar
    End Sub

    ''' <summary>
    ''' Presses key k in the editor as the keyboard does, for the keys that move the caret.
    ''' </summary>
    Sub Press(ByVal k As Keys)
        Dim m As Message = Message.Create(Form3.RichTextBox1.Handle, &H100, k, IntPtr.Zero)
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form3.RichTextBox1, {m})
    End Sub

    Function Today(ByVal days As Integer) As String
        Dim d As Date = Date.Today.AddDays(days)
        Return d.Month & " " & d.Day
    End Function

    ReadOnly Property Form1() As WindowsApplication1.Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    ReadOnly Property Form3() As WindowsApplication1.Form3
        Get
            Return MyProject.Forms.Form3
        End Get
    End Property
End Module
