<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread with a message loop, in a temporary HOME, and answers
''' the message boxes and file dialogs they show: each is recorded by its caption and answered with
''' the next button text queued in Answers (the first button when none is queued).
''' </summary>
Friend Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of String)
    Private ReadOnly Errors As New List(Of Exception)
    Public ReadOnly Home As String = IO.Path.Combine(IO.Path.GetTempPath(), "mmltests-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly DataPath As String = Home & "/.config/MyMovieLibrary"
    Private host As Control

    ''' <summary>Sets up the temporary HOME and starts the UI thread, once.</summary>
    Private Sub Start()
        If host IsNot Nothing Then Exit Sub
        IO.Directory.CreateDirectory(Home)
        Environment.SetEnvironmentVariable("HOME", Home)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Home & "/.config")
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        ' The forms' Windows font, as stubs/run sets it.
        Environment.SetEnvironmentVariable("FONTCONFIG_FILE", IO.Path.GetFullPath("fonts.conf"))
        Web.Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(
            Sub()
                ' An error in the program fails the test instead of opening Mono's error dialog.
                AddHandler Application.ThreadException, Sub(sender, e) Errors.Add(e.Exception)
                Dim control As New Control()
                control.CreateControl()
                host = control
                Dim timer As New Windows.Forms.Timer() With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerMessageBoxes
                timer.Start()
                ready.Set()
                ' The program's own Application.Exit (on the way to the updater) ends a loop; a new one starts.
                Do
                    Application.Run()
                Loop
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A file dialog is answered a second after it shows, as a user would: closing it waits for
            ' its folder view's thumbnails, which need this thread.
            If f.GetType().Name = "DialogForm" AndAlso f.Visible AndAlso f.Tag Is Nothing Then f.Tag = Date.Now
            If (f.GetType().Name = "MessageBoxForm" AndAlso f.Tag Is Nothing OrElse TypeOf f.Tag Is Date AndAlso Date.Now > CDate(f.Tag).AddSeconds(1)) AndAlso f.Visible Then
                f.Tag = "answered"
                SyncLock Messages
                    Messages.Add(f.Text)
                End SyncLock
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim answer As String = If(Answers.Count > 0, Answers.Dequeue(), buttons(0).Text)
                buttons.First(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Runs the work on the UI thread and returns its result.</summary>
    Public Function Run(Of T)(ByVal work As Func(Of T)) As T
        Start()
        Dim result As T = CType(host.Invoke(work), T)
        If Errors.Count > 0 Then
            Dim e As Exception = Errors(0)
            Errors.Clear()
            Throw New Exception("The program failed: " & e.Message, e)
        End If
        Return result
    End Function
    Public Sub Run(ByVal work As Action)
        Run(Function()
                work()
                Return True
            End Function)
    End Sub

    ''' <summary>Raises a control's event the way a user's action does, through its protected On... method.</summary>
    Public Sub Raise(ByVal target As Object, ByVal handler As String, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Waits, with the UI thread's loop running, until the condition holds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If Date.Now > until Then Throw New TimeoutException("The program did not get there in time")
            Thread.Sleep(100)
        Loop
    End Sub

    Friend ReadOnly Property Forms As My_Movie_Library.My.MyProject.MyForms
        Get
            Return My_Movie_Library.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Closes every form and gives the program a new empty library, as on a first run.</summary>
    Public Sub NewLibrary()
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    f.Close()
                Next
                Messages.Clear()
                Answers.Clear()
                If IO.Directory.Exists(DataPath) Then IO.Directory.Delete(DataPath, True)
                IO.Directory.CreateDirectory(DataPath & "/Cover")
                IO.File.Copy("EmptyLibrary.mdb", DataPath & "/Library.mdb")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "AutoUpdate", "0")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MyMovieLibrary", "DBversion", "1250")
            End Sub)
    End Sub

    ''' <summary>A setting as the updater reads it: its Jet connection string and SELECT * from Settings.</summary>
    Public Function Setting(ByVal name As String) As String
        Dim conn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataPath.Replace("/", "\") & "\Library.mdb;")
        conn.Open()
        Dim reader = New OleDb.OleDbCommand("SELECT * from Settings", conn).ExecuteReader()
        Dim value As String = Nothing
        Do While reader.Read()
            If reader(1) = name Then value = reader(2)
        Loop
        conn.Close()
        Return value
    End Function

    ''' <summary>A new empty library shown in the main window.</summary>
    Public Function ShowMain() As My_Movie_Library.Main
        NewLibrary()
        Return Run(Function()
                       Forms.Main.Show()
                       Return Forms.Main
                   End Function)
    End Function

    ''' <summary>Adds a movie through the program's own table adapter and shows it in the list.</summary>
    Public Sub AddMovie(ByVal name As String, ByVal year As String, ByVal genre As String, ByVal rating As String, Optional ByVal filepath As String = "", Optional ByVal cover As String = "", Optional ByVal imdb As String = "tt0000001")
        Run(Sub()
                Dim main = Forms.Main
                Dim row = main.LibraryDataSet.Movies.NewMoviesRow()
                row.Name = name : row.Release_Year = year : row.Genre = genre : row.Rating = rating
                row.Actors = "Ann Actor" : row.Director = "Dan Director" : row.Media = "DVD" : row.Filepath = filepath
                row.Cover = cover : row.IMDB_ID = imdb : row.Plot = "A plot."
                main.LibraryDataSet.Movies.Rows.Add(row)
                main.MoviesTableAdapter.Update(row)
                main.MoviesTableAdapter.Fill(main.LibraryDataSet.Movies)
            End Sub)
    End Sub
End Module
