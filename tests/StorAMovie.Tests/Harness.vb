Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Mono.Data.Sqlite
Imports Stor_A_Movie

''' <summary>
''' Test helpers: a fresh Movies.cdb where the forms look for it, the message pump, the grid's
''' rows and the closing of a MsgBox.
''' </summary>
Module Harness

    ''' <summary>
    ''' The folder of StorAMovie.exe's CodeBase, where the forms open Movies.cdb.
    ''' </summary>
    Public ReadOnly DataDir As String = Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)

    Private Function Database() As SqliteConnection
        Dim cn As New SqliteConnection("Data Source=" & Path.Combine(DataDir, "Movies.cdb"))
        cn.Open()
        Return cn
    End Function

    ''' <summary>
    ''' Copies src/Movies.cdb beside StorAMovie.exe and writes rows of Title, Category, Starring,
    ''' DirProd, Own, Media, Rating, Stars and Review.
    ''' </summary>
    Public Sub NewDatabase(ByVal ParamArray rows()() As String)
        File.Copy(Path.Combine(DataDir, "Empty.cdb"), Path.Combine(DataDir, "Movies.cdb"), True)
        Using cn = Database()
            For Each row In rows
                Using cmd As New SqliteCommand("INSERT INTO Movies (Title, Category, Starring, DirProd, Own, Media, Rating, Stars, Review) VALUES (@0, @1, @2, @3, @4, @5, @6, @7, @8)", cn)
                    For i = 0 To 8
                        cmd.Parameters.AddWithValue("@" & i, row(i))
                    Next
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Every row of Movies.cdb in key order, its nine fields as text; an empty field is Nothing.
    ''' </summary>
    Public Function StoredRows() As List(Of String())
        Dim rows As New List(Of String())
        Using cn = Database(), cmd As New SqliteCommand("SELECT * FROM Movies ORDER BY 1", cn), reader = cmd.ExecuteReader()
            While reader.Read()
                rows.Add(Enumerable.Range(1, 9).Select(Function(i) If(reader.IsDBNull(i), Nothing, reader.GetString(i))).ToArray())
            End While
        End Using
        Return rows
    End Function

    Public Sub Pump(ByVal done As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(10)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop Until done() OrElse DateTime.Now > deadline
    End Sub

    Public Function Opened(Of T As Form)() As T
        Dim found As T = Nothing
        Pump(Function()
                 found = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                 Return found IsNot Nothing
             End Function)
        Return found
    End Function

    ''' <summary>
    ''' Shows frmMain as Sub Main does and waits for its first activation to bind the list.
    ''' </summary>
    Public Function StartMain() As frmMain
        Dim main As New frmMain
        main.Show()
        Pump(Function() main.dgMovies.DataSource IsNot Nothing)
        Return main
    End Function

    ''' <summary>
    ''' Each listed row as "Title|Category|Own", read through the grid's columns.
    ''' </summary>
    Public Function Listed(ByVal main As frmMain) As String()
        Dim count = main.BindingContext(main.dgMovies.DataSource).Count
        Return Enumerable.Range(0, count).Select(Function(r) String.Join("|", main.dgMovies.Item(r, 0), main.dgMovies.Item(r, 1), main.dgMovies.Item(r, 2))).ToArray()
    End Function

    ''' <summary>
    ''' Runs act, which has to end in a MsgBox; closes the box and gives its text, which Mono's
    ''' MessageBoxForm keeps in msgbox_text.
    ''' </summary>
    Public Function MsgBoxText(ByVal act As Action) As String
        Dim text As String = Nothing
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box IsNot Nothing Then
                    timer.Stop()
                    text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End If
            End Sub
        timer.Start()
        act()
        timer.Dispose()
        Return text
    End Function

    Public Sub CloseAll()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub

End Module
