Imports InTheHand.AdoceNet

Partial Public Class frmView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim cn As Connection

    Private Sub frmView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Description:  Displays data for a specified record in 
        '               the database. The record which is displayed is
        '               the currently selected record in frmMain.


        cn = New Connection 'initialize the Connection variable, cn
        Dim path As String 'storage for pathway of .cdb
        ' Movies.cdb must sit in the same folder as the running program.
        path = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase)
        cn.Open(path & "\Movies.cdb") 'Open the connection


        Dim rsSearch As New Recordset
        Dim sSearch As String
        ' With no wildcards Like matches only the selected title itself. Doubled quotes keep
        ' apostrophes in titles inside the SQL string.
        sSearch = "SELECT * FROM Movies Where Title like '" & Replace(SelectedMovie, "'", "''") & "'"
        rsSearch.Open(sSearch, cn, LockType.Optimistic, System.Data.CommandType.Text)

        ' Fields are read by position, so Movies columns 1 to 9 must keep this order.
        lblTitle.Text = rsSearch.Fields(1).ToString
        lblCategory.Text = rsSearch.Fields(2).ToString
        lblStarring.Text = rsSearch.Fields(3).ToString
        lblDirProd.Text = rsSearch.Fields(4).ToString
        lblOwn.Text = rsSearch.Fields(5).ToString
        lblMedia.Text = rsSearch.Fields(6).ToString
        lblRating.Text = rsSearch.Fields(7).ToString
        lblStars.Text = rsSearch.Fields(8).ToString
        lblReview.Text = rsSearch.Fields(9).ToString

        ' The recordset closes before the connection it was opened on.
        rsSearch.Close()
        cn.Close()

    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' A scroll value of 40 sets Panel1.Top to -40, which shifts the details up.
        Panel1.Top = -1 * VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Edit and Delete only show this message.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        MsgBox("Buy the full version for all the functionality", , "Stor-a-Movie")

    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        MsgBox("Buy the full version for all the functionality", , "Stor-a-Movie")
    End Sub
End Class
