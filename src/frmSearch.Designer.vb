Partial Public Class frmSearch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents radTitle As System.Windows.Forms.RadioButton
    Friend WithEvents radDirProd As System.Windows.Forms.RadioButton
    Friend WithEvents radStarring As System.Windows.Forms.RadioButton
    Friend WithEvents radReview As System.Windows.Forms.RadioButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.radTitle = New System.Windows.Forms.RadioButton
        Me.radDirProd = New System.Windows.Forms.RadioButton
        Me.radStarring = New System.Windows.Forms.RadioButton
        Me.radReview = New System.Windows.Forms.RadioButton
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "Find Text:"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(80, 8)
        Me.txtSearch.Size = New System.Drawing.Size(136, 22)
        Me.txtSearch.Text = ""
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(64, 48)
        Me.btnSearch.Size = New System.Drawing.Size(112, 24)
        Me.btnSearch.Text = "Search"
        '
        'radTitle
        '
        Me.radTitle.Location = New System.Drawing.Point(16, 104)
        Me.radTitle.Size = New System.Drawing.Size(96, 24)
        Me.radTitle.Text = "Title"
        '
        'radDirProd
        '
        Me.radDirProd.Location = New System.Drawing.Point(16, 136)
        Me.radDirProd.Size = New System.Drawing.Size(96, 24)
        Me.radDirProd.Text = "Dir/Producer"
        '
        'radStarring
        '
        Me.radStarring.Location = New System.Drawing.Point(136, 104)
        Me.radStarring.Size = New System.Drawing.Size(88, 24)
        Me.radStarring.Text = "Starring"
        '
        'radReview
        '
        Me.radReview.Location = New System.Drawing.Point(136, 136)
        Me.radReview.Size = New System.Drawing.Size(88, 24)
        Me.radReview.Text = "Review"
        '
        'frmSearch
        '
        Me.Controls.Add(Me.radReview)
        Me.Controls.Add(Me.radStarring)
        Me.Controls.Add(Me.radDirProd)
        Me.Controls.Add(Me.radTitle)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Search"

    End Sub

End Class
