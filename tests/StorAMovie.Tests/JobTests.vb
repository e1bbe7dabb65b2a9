Imports System.Reflection
Imports System.Windows.Forms
Imports Stor_A_Movie
Imports Xunit

''' <summary>
''' One test a job, through the forms as the program joins them, on a fresh Movies.cdb.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' The seed rows, in the column order that NewDatabase writes and Enter types: Title, Category,
    ''' Starring, DirProd, Own, Media, Rating, Stars and Review. Aliens and Heat are not in the
    ''' constructor's database: Aliens is seeded by tests that need a title which Alien is the start
    ''' of, and Heat is what the add and edit tests type.
    ''' </summary>
    Private Shared ReadOnly Zulu() As String = {"Zulu", "War", "Michael Caine", "Cy Endfield", "Y", "DVD", "NR", "4", "Rorke's Drift"}
    Private Shared ReadOnly Patton() As String = {"Patton", "War", "George C. Scott", "Franklin Schaffner", "N", "VHS", "PG", "5", "A general"}
    Private Shared ReadOnly Alien() As String = {"Alien", "Sci-Fi", "Sigourney Weaver", "Ridley Scott", "N", "DVD", "R", "5", "In space"}
    Private Shared ReadOnly Aliens() As String = {"Aliens", "Action", "Michael Biehn", "James Cameron", "Y", "VHS", "R", "4", "Marines"}
    Private Shared ReadOnly Brazil() As String = {"Brazil", "Comedy", "Jonathan Pryce", "Terry Gilliam", "Y", "DVD", "R", "4", "Ducts"}
    Private Shared ReadOnly Airplane() As String = {"Airplane!", "Comedy", "Leslie Nielsen", "Jim Abrahams", "N", "VHS", "PG", "3", "Surely"}
    Private Shared ReadOnly Heat() As String = {"Heat", "Action", "Al Pacino", "Michael Mann", "Y", "DVD", "R", "5", "A bank job"}
    ''' <summary>
    ''' The exact texts of the MsgBoxes that the forms show, compared with what MsgBoxText reads
    ''' from the box.
    ''' </summary>
    Private Const Trial As String = "Buy the full version for all the functionality"
    Private Const Incomplete As String = "Must enter Title, Category and Own to save"

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts with the shared
    ''' SearchIndicator cleared and the five-row database; a test that needs other rows calls
    ''' NewDatabase again before it opens a form.
    ''' </summary>
    Public Sub New()
        mdMovies.SearchIndicator = False
        NewDatabase(Zulu, Patton, Alien, Brazil, Airplane)
    End Sub

    ''' <summary>
    ''' Runs after each test; disposing the forms still open keeps the next test's Opened and OfType
    ''' checks from finding them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>
    ''' Gives the same Title|Category|Own shape as Harness.Listed, from fields 0, 1 and 4; Zulu
    ''' gives "Zulu|War|Y".
    ''' </summary>
    Private Shared Function Line(ByVal movie() As String) As String
        Return movie(0) & "|" & movie(1) & "|" & movie(4)
    End Function

    Private Shared Sub AssertListed(ByVal main As frmMain, ByVal ParamArray movies()() As String)
        Dim expected = movies.Select(AddressOf Line).ToArray()
        ' The grid is refilled through the message loop, so Pump waits up to ten seconds for the
        ' expected rows in this order; the Assert then reports the difference if they never came.
        Pump(Function() Listed(main).SequenceEqual(expected))
        Assert.Equal(expected, Listed(main))
    End Sub

    ''' <summary>
    ''' Making the row current before the click is what picks the movie; Opened gives Nothing if no
    ''' frmView appears within ten seconds.
    ''' </summary>
    Private Shared Function View(ByVal main As frmMain, ByVal row As Integer) As frmView
        main.dgMovies.CurrentRowIndex = row
        Raise(main.dgMovies, "OnClick")
        Return Opened(Of frmView)()
    End Function

    ''' <summary>
    ''' Raises an event of a control as a user's click or return to a form would.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal onEvent As String)
        ' OnClick and OnActivated are protected, so they are found as non-public instance methods
        ' and invoked with empty EventArgs, as the framework would raise Click or Activated.
        control.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The search form disposing itself is the sign that the input was accepted; callers then
    ''' expect the main list to be filtered.
    ''' </summary>
    Private Shared Sub Search(ByVal main As frmMain, ByVal text As String, ByVal field As Func(Of frmSearch, RadioButton))
        main.bnSearch.PerformClick()
        Dim form = Opened(Of frmSearch)()
        form.txtSearch.Text = text
        field(form).Checked = True
        form.btnSearch.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    ''' <summary>
    ''' The nine controls in seed-row order, so controls(i) takes movie(i); indexes 1, 4, 5, 6 and 7
    ''' are combo boxes.
    ''' </summary>
    Private Shared Function Fields(ByVal form As frmNew) As Control()
        Return {form.txtTitle, form.cboCategory, form.txtStarring, form.txtDirProd, form.cboOwn, form.cboMedia, form.cboRating, form.cboStars, form.txtReview}
    End Function

    Private Shared Function Fields(ByVal form As frmEdit) As Control()
        Return {form.txtTitle, form.cboCategory, form.txtStarring, form.txtDirProd, form.cboOwn, form.cboMedia, form.cboRating, form.cboStars, form.txtReview}
    End Function

    ''' <summary>
    ''' Types the text fields and chooses the list items; Nothing leaves a list unchosen.
    ''' </summary>
    Private Shared Sub Enter(ByVal controls() As Control, ByVal movie() As String)
        For i = 0 To 8
            ' Combo boxes take SelectedItem, so only one of their listed items is chosen; the text
            ' boxes take the text as it stands.
            If TypeOf controls(i) Is ComboBox Then
                DirectCast(controls(i), ComboBox).SelectedItem = movie(i)
            Else
                controls(i).Text = movie(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A spaces-only title, no category or no own: each is refused and nothing is written.
    ''' </summary>
    Private Shared Sub AssertRefused(ByVal controls() As Control, ByVal save As Button)
        ' Read before the attempts, so the last assert shows that no refused save wrote a row.
        Dim before = StoredRows()
        ' 0, 1 and 4 are Title, Category and Own; each round types all of Heat first, so only one
        ' field is blank, e.g. the round for 4 has a title and category but no Own.
        For Each blank In {0, 1, 4}
            Enter(controls, Heat)
            ' Three spaces rather than an empty title, so a refusal shows that the check ignores
            ' blanks.
            If blank = 0 Then controls(0).Text = "   " Else DirectCast(controls(blank), ComboBox).SelectedIndex = -1
            Assert.Equal(Incomplete, MsgBoxText(AddressOf save.PerformClick))
        Next
        Assert.Equal(before, StoredRows())
    End Sub

    <Fact>
    Public Sub StartListsEveryMovieInThreeColumns()
        Dim main = StartMain()
        ' The grid shows only three columns, the same three that Listed reads by column index.
        Assert.Equal({"Title", "Category", "Own"}, main.dgMovies.TableStyles(0).GridColumnStyles.Cast(Of DataGridColumnStyle).Select(Function(c) c.HeaderText))
        AssertListed(main, Zulu, Patton, Alien, Brazil, Airplane)
    End Sub

    <Fact>
    Public Sub CategoryFilterAloneAndWithOwn()
        Dim main = StartMain()
        ' With War chosen two rows remain; choosing N and then Comedy leaves only Airplane,
        ' showing that both filters apply together.
        main.cboCategory.SelectedItem = "War"
        AssertListed(main, Zulu, Patton)
        main.cboOwn.SelectedItem = "N"
        main.cboCategory.SelectedItem = "Comedy"
        AssertListed(main, Airplane)
    End Sub

    <Fact>
    Public Sub OwnershipFilterAloneAndWithCategory()
        Dim main = StartMain()
        ' Own Y alone leaves Zulu and Brazil of the five seeded rows.
        main.cboOwn.SelectedItem = "Y"
        AssertListed(main, Zulu, Brazil)
        main.cboCategory.SelectedItem = "Comedy"
        main.cboOwn.SelectedItem = "N"
        AssertListed(main, Airplane)
    End Sub

    <Fact>
    Public Sub ListAllClearsBothFilters()
        Dim main = StartMain()
        main.cboCategory.SelectedItem = "War"
        main.cboOwn.SelectedItem = "Y"
        ' MenuItem1 clears both combo boxes to index -1 and lists all five rows in the order they
        ' were inserted.
        main.MenuItem1.PerformClick()
        Assert.Equal(-1, main.cboCategory.SelectedIndex)
        Assert.Equal(-1, main.cboOwn.SelectedIndex)
        AssertListed(main, Zulu, Patton, Alien, Brazil, Airplane)
    End Sub

    <Fact>
    Public Sub SortByMovieCategoryAndOwn()
        Dim main = StartMain()
        ' MenuItem7, 8 and 9 sort by title, category and own; for the last two only the sorted
        ' column is compared, which leaves the order of rows with equal keys unchecked.
        main.MenuItem7.PerformClick()
        AssertListed(main, Airplane, Alien, Brazil, Patton, Zulu)
        main.MenuItem8.PerformClick()
        Assert.Equal({"Comedy", "Comedy", "Sci-Fi", "War", "War"}, Listed(main).Select(Function(l) l.Split("|"c)(1)))
        main.MenuItem9.PerformClick()
        Assert.Equal({"N", "N", "N", "Y", "Y"}, Listed(main).Select(Function(l) l.Split("|"c)(2)))
    End Sub

    <Fact>
    Public Sub SearchListsTheMatchesOfEachFieldOnce()
        Dim main = StartMain()
        ' Each text is lowercase and part of a longer value, so the matches must be partial and
        ' ignore case: "plane" finds Airplane!, "weaver" the Starring of Alien.
        Search(main, "plane", Function(f) f.radTitle)
        AssertListed(main, Airplane)
        Search(main, "weaver", Function(f) f.radStarring)
        AssertListed(main, Alien)
        Search(main, "gilliam", Function(f) f.radDirProd)
        AssertListed(main, Brazil)
        Search(main, "drift", Function(f) f.radReview)
        AssertListed(main, Zulu)
        ' Closing the search form without searching brings back the full list.
        main.bnSearch.PerformClick()
        Opened(Of frmSearch)().Close()
        AssertListed(main, Zulu, Patton, Alien, Brazil, Airplane)
    End Sub

    <Fact>
    Public Sub SearchRefusesNoTextAndNoField()
        ' Shown alone, without frmMain; each refusal must leave SearchIndicator false and the form
        ' open.
        Dim form As New frmSearch
        form.Show()
        form.radTitle.Checked = True
        Assert.Equal("Must enter text to perform search", MsgBoxText(AddressOf form.btnSearch.PerformClick))
        form.radTitle.Checked = False
        form.txtSearch.Text = "Zulu"
        Assert.Equal("Select a field to search on", MsgBoxText(AddressOf form.btnSearch.PerformClick))
        Assert.False(mdMovies.SearchIndicator)
        Assert.False(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ViewShowsTheClickedMoviesNineFields()
        ' Aliens is inserted first, so row 1 is Alien; the War filter leaves the grid empty, and a
        ' click on it then opens no frmView.
        NewDatabase(Aliens, Alien)
        Dim main = StartMain()
        main.cboCategory.SelectedItem = "War"
        AssertListed(main)
        Raise(main.dgMovies, "OnClick")
        Assert.Empty(Application.OpenForms.OfType(Of frmView))
        main.MenuItem1.PerformClick()
        Dim form = View(main, 1)
        Assert.Equal(Alien, {form.lblTitle.Text, form.lblCategory.Text, form.lblStarring.Text, form.lblDirProd.Text, form.lblOwn.Text, form.lblMedia.Text, form.lblRating.Text, form.lblStars.Text, form.lblReview.Text})
        ' The panel moves up by the scroll value: 40 gives Top -40.
        form.VScrollBar1.Value = 40
        Assert.Equal(-40, form.Panel1.Top)
    End Sub

    <Fact>
    Public Sub AboutOpensFrmAbout()
        StartMain().MenuItem3.PerformClick()
        Dim about = Opened(Of frmAbout)()
        Assert.True(about.Visible)
        Assert.Equal("Stor-a-Movie", about.Text)
        about.Close()
        Assert.Empty(Application.OpenForms.OfType(Of frmAbout))
    End Sub

    <Fact>
    Public Sub NewEditAndDeleteAnswerWithTheTrialMessage()
        ' The main menu's MenuItem2 and frmView's MenuItem1 and MenuItem2 each answer with the
        ' Trial message, open neither frmNew nor frmEdit and leave the database as it was.
        Dim before = StoredRows()
        Dim main = StartMain()
        Assert.Equal(Trial, MsgBoxText(AddressOf main.MenuItem2.PerformClick))
        Dim form = View(main, 0)
        Assert.Equal(Trial, MsgBoxText(AddressOf form.MenuItem1.PerformClick))
        Assert.Equal(Trial, MsgBoxText(AddressOf form.MenuItem2.PerformClick))
        Assert.Empty(Application.OpenForms.OfType(Of frmNew))
        Assert.Empty(Application.OpenForms.OfType(Of frmEdit))
        Assert.Equal(before, StoredRows())
    End Sub

    <Fact>
    Public Sub AddWritesANewRowAndRefusesAnIncompleteOne()
        ' With only Zulu seeded, the stored rows afterwards are Zulu, Heat and unchosen in key
        ' order.
        NewDatabase(Zulu)
        Dim form As New frmNew
        form.Show()
        AssertRefused(Fields(form), form.cmdSave)
        Enter(Fields(form), Heat)
        form.cmdSave.PerformClick()
        Assert.True(form.IsDisposed)
        ' Empty text boxes are stored as "" while unchosen lists are stored as Nothing.
        Dim unchosen() As String = {"Alien", "Sci-Fi", "", "", "N", Nothing, Nothing, Nothing, ""}
        form = New frmNew
        form.Show()
        Enter(Fields(form), unchosen)
        form.cmdSave.PerformClick()
        Assert.Equal({Zulu, Heat, unchosen}, StoredRows())
    End Sub

    <Fact>
    Public Sub EditLoadsTheSelectedMovieAndWritesItBack()
        NewDatabase(Zulu, Aliens, Alien)
        ' frmEdit loads the movie named here; Aliens is seeded too, so loading must pick the exact
        ' title and not the one that starts with it.
        mdMovies.SelectedMovie = "Alien"
        Dim form As New frmEdit
        form.Show()
        Pump(Function() form.txtTitle.Text <> "")
        Assert.Equal(Alien, Fields(form).Select(Function(c) c.Text))
        AssertRefused(Fields(form), form.cmdSave)
        ' The form is activated again once the refusal is closed, and what was typed stays.
        Raise(form, "OnActivated")
        ' The first four fields still hold Heat's typed text; Own was left blank by the last
        ' refusal round, so Y is chosen, and saving rewrites Alien's row as Heat.
        Assert.Equal(Heat.Take(4), Fields(form).Select(Function(c) c.Text).Take(4))
        form.cboOwn.SelectedItem = "Y"
        form.cmdSave.PerformClick()
        Assert.Equal({Zulu, Aliens, Heat}, StoredRows())
    End Sub

    <Fact>
    Public Sub TitleWithAnApostropheIsFoundAndViewed()
        ' A title with a single quote, checked through both the search and the view.
        Dim obrien() As String = {"O'Brien", "Drama", "", "", "Y", "DVD", "G", "3", ""}
        NewDatabase(Zulu, obrien)
        Dim main = StartMain()
        Search(main, "O'Brien", Function(f) f.radTitle)
        AssertListed(main, obrien)
        Assert.Equal("O'Brien", View(main, 0).lblTitle.Text)
    End Sub

End Class
