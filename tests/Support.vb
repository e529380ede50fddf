''' <summary>
''' What the tests share: AVI files made for the purpose, the form as the program opens it, a message
''' pump standing in for the program's message loop, and an answer for a modal window.
''' </summary>
Friend Module Support
    ''' <summary>
    ''' Writes the header of an AVI movie: a main header with the frame size and one video stream
    ''' with its rate and length. No frames follow; the player reads only the header.
    ''' </summary>
    Friend Function MakeAvi(ByVal seconds As Integer, ByVal fps As Integer) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "movie" & seconds & "s" & fps & "fps.avi")
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            Dim tag = Sub(s As String) w.Write(Text.Encoding.ASCII.GetBytes(s))
            tag("RIFF") : w.Write(156) : tag("AVI ")
            tag("LIST") : w.Write(144) : tag("hdrl")
            tag("avih") : w.Write(56)
            For Each v As Integer In {1000000 \ fps, 0, 0, 0, seconds * fps, 0, 1, 0, 320, 240, 0, 0, 0, 0}
                w.Write(v)
            Next
            tag("LIST") : w.Write(68) : tag("strl")
            tag("strh") : w.Write(56) : tag("vids") : tag("DIB ")
            For Each v As Integer In {0, 0, 0, 1, fps, 0, seconds * fps, 0, 0, 0, 0, 0}
                w.Write(v)
            Next
        End Using
        Return path
    End Function

    Friend Function NotAMovie() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "not-a-movie.avi")
        IO.File.WriteAllText(path, "plain text")
        Return path
    End Function

    Friend Function OpenForm() As frmMain
        Dim form As New frmMain()
        form.Show()
        Pump(100)
        Return form
    End Function

    Friend Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>
    ''' Calls a control's input handler (OnMouseDown, OnMouseUp, OnKeyDown) as the mouse or the
    ''' keyboard would.
    ''' </summary>
    Friend Sub UserInput(ByVal control As Control, ByVal handler As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ''' <summary>
    ''' Runs click, and hands the modal window it opens to answer, from a timer that the modal
    ''' window's own message loop runs. A further modal window is closed, so that a test fails
    ''' rather than waits.
    ''' </summary>
    Friend Sub AnswerModal(ByVal click As Action, ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 200}
        Dim answered As Boolean
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then
                                           If answered Then f.Close() Else answer(f)
                                           answered = True
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
    End Sub

    ''' <summary>
    ''' Answers the file dialog: types the path into its file name box, if one is given, and presses
    ''' the button.
    ''' </summary>
    Friend Sub AnswerFileDialog(ByVal dialog As Form, ByVal path As String, ByVal button As String)
        For Each box As ComboBox In dialog.Controls.OfType(Of ComboBox)()
            If path IsNot Nothing AndAlso box.DropDownStyle = ComboBoxStyle.DropDown Then box.Text = path
        Next
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Sub

    ''' <summary>
    ''' The text of a message box that Mono shows, then closes it.
    ''' </summary>
    Friend Function ReadAndClose(ByVal box As Form) As String
        Dim text As String = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
        box.Close()
        Return text
    End Function
End Module
