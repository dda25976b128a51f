' Helpers for the tests: each test runs the real program's windows on a thread of its own,
' beside fresh databases, with a timer that answers the program's dialogs.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module UI
    ''' <summary>The program's folder as it sees it (Application.StartupPath).</summary>
    Public ReadOnly Dir As String = Application.StartupPath

    ''' <summary>Answers for the next dialogs, in order; with none left a dialog gets its first button.</summary>
    Public Answers As New Queue(Of Action(Of Form))
    ''' <summary>Every dialog seen: a message box's text, or another dialog's type name.</summary>
    Public Seen As New List(Of String)
    Private AnswerFailure As Exception

    Sub New()
        ' Mono 6.8 sometimes aborts at exit when it first meets ThreadAbortException while shutting
        ' down its threads; meeting it here first avoids that.
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(GetType(ThreadAbortException).TypeHandle)
    End Sub

    ''' <summary>Runs body on an STA thread with new databases; dialogs are answered while it runs.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(New ThreadStart(Sub()
                                     Dim answerer As New Windows.Forms.Timer With {.Interval = 50}
                                     Try
                                         Answers.Clear()
                                         AnswerFailure = Nothing
                                         Seen.Clear()
                                         NewDatabase("radiomachine")
                                         NewDatabase("radiomachineLog")
                                         AddHandler answerer.Tick, AddressOf AnswerDialogs
                                         answerer.Start()
                                         body()
                                         If AnswerFailure IsNot Nothing Then failure = AnswerFailure
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         answerer.Stop()
                                         CloseAll()
                                     End Try
                                 End Sub))
        worker.SetApartmentState(ApartmentState.STA)
        worker.IsBackground = True
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("Still running; dialogs seen: " & String.Join(" | ", Seen))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The main window as the program joins it (its default instance), loaded and shown.</summary>
    Public Function MainWindow() As frmMain
        Dim main As frmMain = Global.RadioMachine.My.MyProject.Forms.frmMain
        main.Show()
        Pump(100)
        Return main
    End Function

    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < until
    End Sub

    ''' <summary>Pumps messages until condition holds; False after timeout.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 8000) As Boolean
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            If condition() Then Return True
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Now < until
        Return condition()
    End Function

    ''' <summary>Queues steps to run on the next dialog, a T.</summary>
    Public Sub AnswerWith(Of T As Form)(ByVal steps As Action(Of T))
        Answers.Enqueue(Sub(f) steps(DirectCast(f, T)))
    End Sub

    ''' <summary>Queues a click on the button with this text in the next dialog.</summary>
    Public Sub Answer(ByVal buttonText As String)
        Answers.Enqueue(Sub(f) Click(f, buttonText))
    End Sub

    ''' <summary>Queues typing into the next dialog's text box, then a click on a button.</summary>
    Public Sub AnswerTyping(ByVal text As String, ByVal buttonText As String)
        Answers.Enqueue(Sub(f)
                            f.Controls.OfType(Of TextBox).First.Text = text
                            Click(f, buttonText)
                        End Sub)
    End Sub

    ''' <summary>Calls a control's protected OnXxx or a private handler of the main window, where a user
    ''' action (a header click, a key, a drag, time passing) has no other way in.</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, ParamArray args() As Object)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Sub

    Public Sub Click(ByVal f As Control, ByVal buttonText As String)
        Dim found = AllControls(f).OfType(Of Button).First(Function(b) b.Text = buttonText)
        found.PerformClick()
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If f.Modal AndAlso f.Visible AndAlso f.Tag Is Nothing Then
                f.Tag = "answered"
                Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Seen.Add(If(text Is Nothing, f.GetType.Name, CStr(text.GetValue(f))))
                If Answers.Count > 0 Then
                    Dim answerIt = Answers.Dequeue()
                    ' Run from the dialog's own message loop: the timer does not tick inside its own
                    ' tick, so dialogs that the answer opens are answered in turn.
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            answerIt(f)
                                                        Catch ex As Exception
                                                            AnswerFailure = ex
                                                            f.Close()
                                                        End Try
                                                    End Sub))
                ElseIf text IsNot Nothing Then
                    f.Controls.OfType(Of Button).First.PerformClick()
                Else
                    f.Close()
                End If
            End If
        Next
    End Sub

    ''' <summary>Stops the main window's thread timers, then closes every window without asking.</summary>
    Private Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            For Each field In f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If field.FieldType Is GetType(Timers.Timer) AndAlso field.GetValue(f) IsNot Nothing Then CType(field.GetValue(f), Timers.Timer).Stop()
            Next
            f.Dispose()
        Next
        Global.RadioMachine.My.MyProject.Forms.frmMain = Nothing
    End Sub

    ''' <summary>Makes a database beside the program from its schema, as the build does.</summary>
    Public Sub NewDatabase(ByVal name As String)
        Dim file = Path.Combine(Dir, name & ".mdb")
        Mono.Data.Sqlite.SqliteConnection.ClearAllPools()
        If System.IO.File.Exists(file) Then System.IO.File.Delete(file)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            connection.Open()
            Using command = connection.CreateCommand()
                command.CommandText = System.IO.File.ReadAllText(Path.Combine(Dir, name & ".sql"))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Runs SQL with ? parameters on a database beside the program; returns the first column of each row.</summary>
    Public Function Sql(ByVal database As String, ByVal text As String, ParamArray values() As Object) As List(Of Object)
        Dim rows As New List(Of Object)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Path.Combine(Dir, database & ".mdb"))
            connection.Open()
            Using command = connection.CreateCommand()
                command.CommandText = text
                For Each value In values
                    command.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = value})
                Next
                Using reader = command.ExecuteReader()
                    While reader.Read()
                        rows.Add(reader(0))
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>A silent MP3 of whole MPEG-1 Layer III frames (128 kbit/s, 44.1 kHz), tagged unless title is Nothing.</summary>
    Public Function MakeMp3(ByVal file As String, ByVal seconds As Double, ByVal title As String, Optional ByVal artist As String = "Artist", Optional ByVal album As String = "Album") As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim frame(416) As Byte
        frame(0) = &HFF : frame(1) = &HFB : frame(2) = &H90 : frame(3) = &H64
        Using stream As New FileStream(file, FileMode.Create)
            For i = 1 To CInt(seconds * 44100 / 1152)
                stream.Write(frame, 0, frame.Length)
            Next
        End Using
        If title IsNot Nothing Then
            Using tagged = TagLib.File.Create(file)
                tagged.Tag.Title = title
                tagged.Tag.Performers = {artist}
                tagged.Tag.Album = album
                tagged.Tag.Genres = {"Rock"}
                tagged.Tag.Year = 1999
                tagged.Save()
            End Using
        End If
        Return file
    End Function

    ''' <summary>A silent 8 kHz 8-bit mono .wav.</summary>
    Public Function MakeWav(ByVal file As String, ByVal seconds As Double) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Dim samples = CInt(8000 * seconds)
        Using writer As New BinaryWriter(New FileStream(file, FileMode.Create))
            writer.Write("RIFF".ToCharArray) : writer.Write(36 + samples) : writer.Write("WAVE".ToCharArray)
            writer.Write("fmt ".ToCharArray) : writer.Write(16) : writer.Write(CShort(1)) : writer.Write(CShort(1))
            writer.Write(8000) : writer.Write(8000) : writer.Write(CShort(1)) : writer.Write(CShort(8))
            writer.Write("data".ToCharArray) : writer.Write(samples) : writer.Write(New Byte(samples - 1) {})
        End Using
        Return file
    End Function

    ''' <summary>A fresh folder under the test program's folder.</summary>
    Public Function NewFolder(ByVal name As String) As String
        Dim folder = Path.Combine(Dir, "data", name)
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
