' A main window lists movies from Movies.cdb, the database file beside the program, in a grid with
' Title, Category and Own columns, and opens the search, view and about windows. Every reload
' follows the same path: open a new Connection, run a SELECT into a Recordset, replace the grid's
' table style and bind the recordset. Reloads are triggered by the two filter combo boxes, by
' window activation (which applies a pending search described in mdMovies and then clears it) and
' by the list and sort menu items. A grid click stores the chosen row in mdMovies before showing
' frmView.
Option Strict Off

Imports InTheHand.AdoceNet
Imports System.IO
Imports System.Reflection

Public Class frmMain

    ''' <summary>
    ''' Entry point; Application.Run shows this window and returns only once it is closed.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New frmMain)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The connection behind the currently bound recordset; it is replaced on every reload, and the
    ''' filter and activation handlers close the old one before opening the next.
    ''' </summary>
    Private cn As Connection
    ''' <summary>
    ''' Set by the activation and menu handlers; the combo box handlers declare a local of the same
    ''' name, so their recordsets are not stored here.
    ''' </summary>
    Private rsMovies As Recordset

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Only shows a notice; this menu item loads or changes nothing.
        MsgBox("Buy the full version for all the functionality", , "Stor-a-Movie")
    End Sub

    Private Sub dgMovies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgMovies.Click
        ' An empty list has no current row, so there is no movie to view.
        If BindingContext(dgMovies.DataSource).Count = 0 Then Exit Sub
        ' CurrentRowIndex is the row of the grid's current cell, stored so other code can read
        ' which row was chosen.
        mdMovies.SelectedIndex = dgMovies.CurrentRowIndex
        ' Column 0 is Title, because every loader adds the Title column style first; choosing row
        ' 2 stores that row's title.
        mdMovies.SelectedMovie = dgMovies.Item(mdMovies.SelectedIndex, 0)
        ' The selection is written to mdMovies before this new instance is created and shown.
        Dim frm As New frmView
        frm.Show()
    End Sub

    Private Sub bnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnSearch.Click
        ' A new search window is created on each click; the Activated handler below reads
        ' mdMovies.SearchIndicator when this window becomes active again.
        Dim frm As New frmSearch
        frm.Show()
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        ' The connection of the list shown before is closed before the next one opens.
        If Not cn Is Nothing Then cn.Close()
        cn = New Connection()
        ' GetDirectoryName drops the file name from the running assembly's CodeBase, so the
        ' database is looked for in the program's own folder.
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")
        ' Local recordset: it is bound to the grid but not kept in the rsMovies field.
        Dim rsMovies As New Recordset
        Dim strSQL As String
        Dim tsMovies As DataGridTableStyle
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn


        ' SelectedIndex -1 means no owned value is chosen, so only the category filter applies.
        If cboOwn.SelectedIndex = -1 Then


            ' The '*' wildcards on both sides make Like match the chosen text anywhere in
            ' Category, so choosing Drama also lists a category such as Romantic Drama.
            strSQL = "SELECT Title, Category, Own FROM Movies WHERE Category Like '*" & _
                      cboCategory.SelectedItem & "*'"

            rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
        Else

            ' With both combo boxes set, Category still matches as a substring while Own must
            ' equal the chosen item exactly.
            strSQL = "SELECT Title, Category, Own FROM Movies WHERE Category Like '*" & _
                    cboCategory.SelectedItem & "*' and Own = '" & cboOwn.SelectedItem & "'"


            rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
        End If

        tsMovies = New System.Windows.Forms.DataGridTableStyle
        ' The previous style is cleared so the grid holds only the style built here.
        dgMovies.TableStyles.Clear()
        ' The grid applies a table style only when its MappingName matches the bound list's name,
        ' so it is taken from the recordset this style is for.
        tsMovies.MappingName = rsMovies.Source

        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        ' Widths are in pixels: 110 + 60 + 31 = 201 across the three columns.
        colTitle.Width = 110
        ' An empty NullText shows a null field as blank rather than as the grid's default null
        ' text.
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        ' Adding the style before binding means the grid lays out the new recordset with this
        ' style already in its collection.
        dgMovies.TableStyles.Add(tsMovies)

        dgMovies.DataSource = rsMovies
    End Sub

    ''' <summary>
    ''' Does the same as the category handler with the filter roles swapped, so choosing the two
    ''' combo boxes in either order ends with the same query.
    ''' </summary>
    Private Sub cboOwn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOwn.SelectedIndexChanged
        If Not cn Is Nothing Then cn.Close()
        cn = New Connection()
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")
        Dim rsMovies As New Recordset
        Dim strSQL As String
        Dim tsMovies As DataGridTableStyle
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn


        ' With no category chosen, Own is matched as a substring between wildcards rather than by
        ' equality.
        If cboCategory.SelectedIndex = -1 Then

            strSQL = "SELECT Title, Category, Own FROM Movies WHERE Own Like '*" & _
                      cboOwn.SelectedItem & "*'"
            rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
        Else
            ' Identical to the combined query in the category handler: substring match on
            ' Category, exact match on Own.
            strSQL = "SELECT Title, Category, Own FROM Movies WHERE Category Like '*" & _
                    cboCategory.SelectedItem & "*' and Own = '" & cboOwn.SelectedItem & "'"


            rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
        End If


        ' The old style is removed before the replacement is built so only one style is present.
        dgMovies.TableStyles.Clear()


        tsMovies = New System.Windows.Forms.DataGridTableStyle
        tsMovies.MappingName = rsMovies.Source


        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        colTitle.Width = 110
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        dgMovies.TableStyles.Add(tsMovies)

        dgMovies.DataSource = rsMovies
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' A new about window is created on each click.
        Dim frm As New frmAbout
        frm.Show()
    End Sub

    ''' <summary>
    ''' Activated runs whenever this window becomes active, including at startup and when a window
    ''' opened from here closes, so the list is rebuilt each time.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not cn Is Nothing Then cn.Close()
        cn = New Connection()
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")
        Dim tsMovies As New DataGridTableStyle
        Dim strSQL As String
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn

        rsMovies = New Recordset
        ' Both filters are cleared because the list loaded below ignores them.
        cboCategory.SelectedIndex = -1
        cboOwn.SelectedIndex = -1
        ' SearchIndicator True marks a pending search; SearchField picks the single column to
        ' match, and the matching Search property holds the text.
        If mdMovies.SearchIndicator = True Then
            If mdMovies.SearchField = "Title" Then
                ' Replace doubles each single quote so the value stays inside the SQL literal: a
                ' search for Ocean's is sent as 'Ocean''s'.
                strSQL = "SELECT Title, Category, Own FROM Movies WHERE Title Like '*" & Replace(mdMovies.SearchTitle, "'", "''") & "*'"

                rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
            ElseIf mdMovies.SearchField = "Starring" Then
                strSQL = "SELECT Title, Category, Own FROM Movies WHERE Starring Like '*" & Replace(mdMovies.SearchStarring, "'", "''") & "*'"
                rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
            ElseIf mdMovies.SearchField = "DirProd" Then
                strSQL = "SELECT Title, Category, Own FROM Movies WHERE DirProd Like '*" & Replace(mdMovies.SearchDirProd, "'", "''") & "*'"
                rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
            ElseIf mdMovies.SearchField = "Review" Then
                strSQL = "SELECT Title, Category, Own FROM Movies WHERE Review Like '*" & Replace(mdMovies.SearchReview, "'", "''") & "*'"
                rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
            End If
        ElseIf mdMovies.SearchIndicator = False Then
            strSQL = "SELECT Title, Category, Own FROM Movies"
            rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)
        End If
        dgMovies.TableStyles.Clear()
        tsMovies.MappingName = rsMovies.Source

        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        colTitle.Width = 110
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        dgMovies.TableStyles.Add(tsMovies)

        dgMovies.DataSource = rsMovies
        ' Cleared after loading so the next activation, such as returning from frmView, shows the
        ' full list instead of repeating the search.
        mdMovies.SearchIndicator = False
    End Sub

    ''' <summary>
    ''' Reloads the full, unsorted list and clears both filter combo boxes, the same result as
    ''' activation with no pending search.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        cn = New Connection()
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")

        Dim strSQL As String
        Dim tsMovies As New DataGridTableStyle
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn

        ' Unlike the combo box handlers, the menu handlers store their recordset in the field.
        rsMovies = New Recordset
        cboCategory.SelectedIndex = -1
        cboOwn.SelectedIndex = -1

        strSQL = "SELECT Title, Category, Own FROM Movies"
        rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)

        dgMovies.TableStyles.Clear()
        tsMovies.MappingName = rsMovies.Source

        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        colTitle.Width = 110
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        dgMovies.TableStyles.Add(tsMovies)

        dgMovies.DataSource = rsMovies
    End Sub

    ''' <summary>
    ''' Reloads every movie sorted by Title; the remaining steps match the full-list handler above.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        cn = New Connection()
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")

        Dim strSQL As String
        Dim tsMovies As New DataGridTableStyle
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn

        rsMovies = New Recordset
        cboCategory.SelectedIndex = -1
        cboOwn.SelectedIndex = -1

        ' Only the Order By clause differs between the three sort handlers.
        strSQL = "SELECT Title, Category, Own FROM Movies Order By Title"
        rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)

        dgMovies.TableStyles.Clear()
        tsMovies.MappingName = rsMovies.Source

        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        colTitle.Width = 110
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        dgMovies.TableStyles.Add(tsMovies)

        dgMovies.DataSource = rsMovies
    End Sub

    ''' <summary>
    ''' Reloads every movie sorted by Category, clearing both filters first.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        cn = New Connection()
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")

        Dim strSQL As String
        Dim tsMovies As New DataGridTableStyle
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn

        rsMovies = New Recordset
        cboCategory.SelectedIndex = -1
        cboOwn.SelectedIndex = -1

        ' Rows that share a category keep the table's order among themselves, since only Category
        ' is sorted.
        strSQL = "SELECT Title, Category, Own FROM Movies Order By Category"
        rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)

        dgMovies.TableStyles.Clear()
        tsMovies.MappingName = rsMovies.Source

        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        colTitle.Width = 110
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        dgMovies.TableStyles.Add(tsMovies)

        dgMovies.DataSource = rsMovies
    End Sub

    ''' <summary>
    ''' Reloads every movie sorted by the Own column, clearing both filters first.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        cn = New Connection()
        Dim DataDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(DataDir + "\" + "Movies.cdb")

        Dim strSQL As String
        Dim tsMovies As New DataGridTableStyle
        Dim colTitle As DataGridTextBoxColumn
        Dim colCategory As DataGridTextBoxColumn
        Dim colOwn As DataGridTextBoxColumn

        rsMovies = New Recordset
        cboCategory.SelectedIndex = -1
        cboOwn.SelectedIndex = -1

        ' Own is sorted as stored text, so rows are grouped by each distinct Own value.
        strSQL = "SELECT Title, Category, Own FROM Movies Order By Own"
        rsMovies.Open(strSQL, cn, LockType.adLockOptimistic, System.Data.CommandType.Text)

        dgMovies.TableStyles.Clear()
        tsMovies.MappingName = rsMovies.Source

        colTitle = New DataGridTextBoxColumn
        colTitle.MappingName = "Title"
        colTitle.HeaderText = "Title"
        colTitle.Width = 110
        colTitle.NullText = ""
        tsMovies.GridColumnStyles.Add(colTitle)

        colCategory = New DataGridTextBoxColumn
        colCategory.MappingName = "Category"
        colCategory.HeaderText = "Category"
        colCategory.Width = 60
        colCategory.NullText = ""
        tsMovies.GridColumnStyles.Add(colCategory)

        colOwn = New DataGridTextBoxColumn
        colOwn.MappingName = "Own"
        colOwn.HeaderText = "Own"
        colOwn.Width = 31
        colOwn.NullText = ""
        tsMovies.GridColumnStyles.Add(colOwn)


        dgMovies.TableStyles.Add(tsMovies)

        ' Binding last, after the style is added, matches the order used by every other loader in
        ' this window.
        dgMovies.DataSource = rsMovies
    End Sub

End Class
