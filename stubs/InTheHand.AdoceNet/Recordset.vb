' Stand-in for the InTheHand ADOCE .NET library of Windows CE: a Recordset holds the rows of one
' query, read and written back by a SqliteDataAdapter with a SqliteCommandBuilder.
Imports System.ComponentModel
Imports System.Data
Imports Mono.Data.Sqlite

Public Enum LockType
    Optimistic = 3
    adLockOptimistic = 3
End Enum

''' <summary>
''' One column of the current row.
''' </summary>
Public Class Field

    Private ReadOnly row As DataRow
    Private ReadOnly index As Integer

    Friend Sub New(ByVal row As DataRow, ByVal index As Integer)
        Me.row = row
        Me.index = index
    End Sub

    Public Property Value() As Object
        Get
            Return row(index)
        End Get
        Set(ByVal value As Object)
            row(index) = value
        End Set
    End Property

    ''' <summary>
    ''' The value's text; an empty column gives "".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return row(index).ToString()
    End Function

End Class

''' <summary>
''' A data grid bound to a Recordset shows a read-only copy of its rows, as the device's grid did,
''' under the list name Source.
''' </summary>
Public Class Recordset
    Implements IListSource

    Private adapter As SqliteDataAdapter
    Private table As DataTable
    Private view As DataView
    Private current As Integer

    ''' <summary>
    ''' The SQL that the recordset was opened with.
    ''' </summary>
    Public ReadOnly Property Source() As String
        Get
            Return table.TableName
        End Get
    End Property

    ''' <summary>
    ''' Runs source on connection; the first row becomes the current one. Every lock and command
    ''' type that the forms pass is served alike.
    ''' </summary>
    Public Sub Open(ByVal source As String, ByVal connection As Connection, ByVal lock As LockType, ByVal type As CommandType)
        adapter = New SqliteDataAdapter(Wildcards(source), connection.Database)
        ' The builder attaches itself to the adapter and gives Update its INSERT and UPDATE.
        Dim builder As New SqliteCommandBuilder(adapter)
        connection.Commands.Add(builder)
        connection.Commands.Add(adapter.SelectCommand)
        table = New DataTable(source)
        adapter.Fill(table)
        ' The grid's copy: no new-row line and read-only columns. Mono's grid still opens a cell's
        ' editor, but the text is dropped.
        view = New DataView(table.Copy())
        view.AllowNew = False
        For Each column As DataColumn In view.Table.Columns
            column.ReadOnly = True
        Next
        current = 0
    End Sub

    ''' <summary>
    ''' Pocket Access spells Like's wildcard for any run of characters *, SQLite %: a * inside a
    ''' quoted literal becomes %, and the * of SELECT * stays.
    ''' </summary>
    Private Shared Function Wildcards(ByVal sql As String) As String
        Dim parts() As String = sql.Split("'"c)
        For i As Integer = 1 To parts.Length - 1 Step 2
            parts(i) = parts(i).Replace("*", "%")
        Next
        Return String.Join("'", parts)
    End Function

    Public ReadOnly Property Fields(ByVal index As Integer) As Field
        Get
            Return New Field(table.Rows(current), index)
        End Get
    End Property

    ''' <summary>
    ''' Adds an empty row and makes it the current one.
    ''' </summary>
    Public Sub AddNew()
        table.Rows.Add(table.NewRow())
        current = table.Rows.Count - 1
    End Sub

    ''' <summary>
    ''' Writes the added or changed rows to the database.
    ''' </summary>
    Public Sub Update()
        adapter.Update(table)
    End Sub

    Public Sub Close()
        adapter.Dispose()
    End Sub

    Private ReadOnly Property ContainsListCollection() As Boolean Implements IListSource.ContainsListCollection
        Get
            Return False
        End Get
    End Property

    Private Function GetList() As IList Implements IListSource.GetList
        Return view
    End Function

End Class
