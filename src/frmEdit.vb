Imports InTheHand.AdoceNet

Public Class frmEdit

    Private cn As Connection
    Private rsMovies As Recordset

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Loads the record into the controls once, when the form opens, so that a later activation,
    ''' such as the return from a message box, keeps what was typed.
    ''' </summary>
    Private Sub frmEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cn = New Connection
        Dim appPath As String
        Dim strSQL As String
        Dim rs As Recordset
        appPath = System.IO.Path.GetDirectoryName( _
            System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(appPath & "\Movies.cdb")

        rs = New Recordset
        ' With no wildcards Like matches only the selected title itself. Doubling quotes keeps an
        ' apostrophe from ending the string literal.
        strSQL = "SELECT * FROM Movies Where Title like '" & Replace(mdMovies.SelectedMovie, "'", "''") & "'"

        rs.Open(strSQL, cn, LockType.adLockOptimistic, CommandType.Text)
        ' Fields 1 to 9 are read by position, so the Movies column order must stay Title through
        ' Review; cmdSave_Click writes the same positions.
        txtTitle.Text = rs.Fields(1).ToString
        cboCategory.Text = rs.Fields(2).ToString
        txtStarring.Text = rs.Fields(3).ToString
        txtDirProd.Text = rs.Fields(4).ToString
        cboOwn.Text = rs.Fields(5).ToString
        cboMedia.Text = rs.Fields(6).ToString
        cboRating.Text = rs.Fields(7).ToString
        cboStars.Text = rs.Fields(8).ToString
        txtReview.Text = rs.Fields(9).ToString

        rs.Close()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Value runs 0 to 91, so the panel moves up at most 91 pixels; a value of 40 gives Top = -40.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

        ' Scroll the panel by converting the 
        ' Value property of the VScrollBar to a negative number 
        ' and setting the Top property of the Panel control.
        Panel1.Top = -1 * VScrollBar1.Value

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'make sure enter Title, Category and Own
        If Trim(txtTitle.Text) = "" Or cboCategory.SelectedIndex = -1 Or cboOwn.SelectedIndex = -1 Then
            MsgBox("Must enter Title, Category and Own to save", MsgBoxStyle.OKOnly, "Stor-a-Movie")
            Exit Sub
        End If
        'save Movie
        cn = New Connection
        Dim appPath As String
        Dim strSQL As String
        Dim rs As Recordset

        appPath = System.IO.Path.GetDirectoryName( _
            System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
        cn.Open(appPath & "\Movies.cdb")

        rs = New Recordset
        ' Must match the query in frmEdit_Load so the save updates the row that was loaded.
        strSQL = "SELECT * FROM Movies Where Title like '" & Replace(mdMovies.SelectedMovie, "'", "''") & "'"

        rs.Open(strSQL, cn, LockType.adLockOptimistic, CommandType.Text)

        rs.Fields(1).Value = txtTitle.Text
        rs.Fields(2).Value = cboCategory.SelectedItem
        rs.Fields(3).Value = txtStarring.Text
        rs.Fields(4).Value = txtDirProd.Text
        rs.Fields(5).Value = cboOwn.SelectedItem

        ' Media, Rating and Stars are written only when a list item is chosen; otherwise the
        ' stored value stays as it was.
        If cboMedia.SelectedIndex > -1 Then
            rs.Fields(6).Value = cboMedia.SelectedItem
        End If

        If cboRating.SelectedIndex > -1 Then
            rs.Fields(7).Value = cboRating.SelectedItem
        End If

        If cboStars.SelectedIndex > -1 Then
            rs.Fields(8).Value = cboStars.SelectedItem
        End If

        rs.Fields(9).Value = txtReview.Text
        rs.Update()
        rs.Close()
        cn.Close()
        Me.Close()

    End Sub

End Class
