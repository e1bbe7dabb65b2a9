' Adds one movie as a new row in the Movies table of a Movies.cdb file beside the running program,
' taking values from the form's inputs. Title, category and own are required before anything is
' written, while media, rating and stars are written only when chosen. A scroll bar moves the
' input panel, and a successful save clears the inputs and closes the form.
Imports System.Reflection
Imports InTheHand.AdoceNet
Public Class frmNew

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Dim cn As Connection
    Dim rsMovies As Recordset

    Private Sub frmNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Moving the panel up by the scroll value scrolls its contents; a value of 40 sets Top to
        ' -40, hiding its first 40 pixels.
        Panel1.Top = -1 * VScrollBar1.Value
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Trim rejects a title of only spaces, and SelectedIndex -1 means nothing was picked in
        ' that list.
        If (Trim(txtTitle.Text) = "") Or (cboCategory.SelectedIndex = -1) Or (cboOwn.SelectedIndex = -1) Then
            MsgBox("Must enter Title, Category and Own to save", , "Stor-a-Movie")

        Else
            cn = New Connection

            cn.Open(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase) _
                  & "\Movies.cdb")
            Dim rsMovies As New Recordset
            Dim sqlNew As String = "SELECT * FROM Movies "

            rsMovies.Open(sqlNew, cn, LockType.adLockOptimistic, CommandType.Text)
            rsMovies.AddNew()

            ' Fields are set by position, so this order must match the column order of the Movies
            ' table.
            rsMovies.Fields(1).Value = txtTitle.Text
            rsMovies.Fields(2).Value = cboCategory.SelectedItem()
            rsMovies.Fields(3).Value = txtStarring.Text
            rsMovies.Fields(4).Value = txtDirProd.Text
            rsMovies.Fields(5).Value = cboOwn.SelectedItem()
            If cboMedia.SelectedIndex > -1 Then
                rsMovies.Fields(6).Value = cboMedia.SelectedItem()
            End If
            If cboRating.SelectedIndex > -1 Then
                rsMovies.Fields(7).Value = cboRating.SelectedItem()
            End If
            If cboStars.SelectedIndex > -1 Then
                rsMovies.Fields(8).Value = cboStars.SelectedItem()
            End If
            rsMovies.Fields(9).Value = txtReview.Text
            ' Update writes the new row before the recordset and connection are closed.
            rsMovies.Update()
            rsMovies.Close()
            cn.Close()
            txtTitle.Text = ""
            cboCategory.SelectedItem = ""
            txtStarring.Text = ""
            txtDirProd.Text = ""
            cboOwn.SelectedItem = ""
            cboMedia.SelectedItem = ""
            cboRating.SelectedItem = ""
            cboStars.SelectedItem = ""
            txtReview.Text = ""
            Me.Close()
        End If

    End Sub
End Class
