' Collects a search term and the field to search on, checks both, and records them in the shared
' mdMovies module, setting its search flag, before closing the form.
Imports Stor_A_Movie.mdMovies
Partial Public Class frmSearch

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim cn As InTheHand.AdoceNet.Connection
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' An empty box stops the search before any shared value is changed.
        If txtSearch.Text = "" Then
            MsgBox("Must enter text to perform search", , "Stor-a-Movie")
            Exit Sub
        End If

        ' At least one option must be checked; when more than one is, the ElseIf chain below takes
        ' the first in the order Title, Starring, DirProd, Review.
        If radTitle.Checked = False And radStarring.Checked = False And _
            radDirProd.Checked = False And radReview.Checked = False Then
            MsgBox("Select a field to search on", , "Stor-a-Movie")
            Exit Sub
        End If

        mdMovies.SearchIndicator = True

        cn = New InTheHand.AdoceNet.Connection

        If radTitle.Checked = True Then
            ' Each branch stores the text in its own field-specific variable and sets SearchField
            ' to the matching name.
            mdMovies.SearchTitle = txtSearch.Text
            mdMovies.SearchField = "Title"
        ElseIf radStarring.Checked = True Then
            mdMovies.SearchStarring = txtSearch.Text
            mdMovies.SearchField = "Starring"
        ElseIf radDirProd.Checked = True Then
            mdMovies.SearchDirProd = txtSearch.Text
            mdMovies.SearchField = "DirProd"
        ElseIf radReview.Checked = True Then
            mdMovies.SearchReview = txtSearch.Text
            mdMovies.SearchField = "Review"
        End If

        ' Clears the text and all four options before closing.
        txtSearch.Text = ""
        radTitle.Checked = False
        radStarring.Checked = False
        radDirProd.Checked = False
        radReview.Checked = False
        Me.Close()
    End Sub
End Class
