Option Strict Off

Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboOwn As System.Windows.Forms.ComboBox
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.cboOwn = New System.Windows.Forms.ComboBox
        Me.MainMenu2 = New System.Windows.Forms.MainMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.bnSearch = New System.Windows.Forms.Button
        Me.dgMovies = New System.Windows.Forms.DataGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        '
        'cboCategory
        '
        Me.cboCategory.Items.Add("Action")
        Me.cboCategory.Items.Add("Animated")
        Me.cboCategory.Items.Add("Comedy")
        Me.cboCategory.Items.Add("Drama")
        Me.cboCategory.Items.Add("Horror")
        Me.cboCategory.Items.Add("Music")
        Me.cboCategory.Items.Add("Other")
        Me.cboCategory.Items.Add("Sci-Fi")
        Me.cboCategory.Items.Add("Suspense")
        Me.cboCategory.Items.Add("War")
        Me.cboCategory.Location = New System.Drawing.Point(96, 24)
        Me.cboCategory.Size = New System.Drawing.Size(72, 22)
        '
        'cboOwn
        '
        Me.cboOwn.Items.Add("Y")
        Me.cboOwn.Items.Add("N")
        Me.cboOwn.Location = New System.Drawing.Point(176, 24)
        Me.cboOwn.Size = New System.Drawing.Size(64, 22)
        '
        'MainMenu2
        '
        Me.MainMenu2.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu2.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu2.MenuItems.Add(Me.MenuItem4)
        Me.MainMenu2.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "New"
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "List All"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "About"
        '
        'MenuItem4
        '
        Me.MenuItem4.MenuItems.Add(Me.MenuItem7)
        Me.MenuItem4.MenuItems.Add(Me.MenuItem8)
        Me.MenuItem4.MenuItems.Add(Me.MenuItem9)
        Me.MenuItem4.Text = "Sort"
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "Movie"
        '
        'MenuItem8
        '
        Me.MenuItem8.Text = "Category"
        '
        'MenuItem9
        '
        Me.MenuItem9.Text = "Own"
        '
        'bnSearch
        '
        Me.bnSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bnSearch.Location = New System.Drawing.Point(16, 16)
        Me.bnSearch.Size = New System.Drawing.Size(64, 22)
        Me.bnSearch.Text = "Search"
        '
        'dgMovies
        '
        Me.dgMovies.Location = New System.Drawing.Point(0, 48)
        Me.dgMovies.Size = New System.Drawing.Size(240, 216)
        Me.dgMovies.Text = "dgMovies"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(96, 8)
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.Text = "Category:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(176, 8)
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.Text = "Own?"
        '
        'frmMain
        '
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgMovies)
        Me.Controls.Add(Me.bnSearch)
        Me.Controls.Add(Me.cboOwn)
        Me.Controls.Add(Me.cboCategory)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu2
        Me.MinimizeBox = False
        Me.Text = "Stor-A-Movie"
    End Sub

#End Region

    Friend WithEvents MainMenu2 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents bnSearch As System.Windows.Forms.Button
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents dgMovies As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem

End Class
