Imports InTheHand.AdoceNet
Imports System.Windows.Forms.DataGrid

''' <summary>
''' Shared state between forms; values last for the life of the program.
''' </summary>
Module mdMovies
    'Description:   This is the storage module for the
    '               Stor-a-Movie project.
    Public SelectedIndex As String 'Holds the numeric selected index
    Public SearchIndicator As Boolean 'Boolean for calling search form
    Public SearchTitle As String 'holds title to search for
    Public SearchStarring As String 'holds star to search for
    Public SearchDirProd As String 'holds Dir/Prod to search for
    Public SearchReview As String 'holds Review to search for
    ''' <summary>
    ''' frmView reads this during Load, so set it before opening that form.
    ''' </summary>
    Public SelectedMovie As String 'holds title of selected movie
    Public SearchField As String 'holds selected field to search

    Public Sub BuildGrid()
    End Sub
End Module
