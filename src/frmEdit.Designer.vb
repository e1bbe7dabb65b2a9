Partial Class frmEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.cboRating = New System.Windows.Forms.ComboBox
        Me.cboStars = New System.Windows.Forms.ComboBox
        Me.cboMedia = New System.Windows.Forms.ComboBox
        Me.cboOwn = New System.Windows.Forms.ComboBox
        Me.txtReview = New System.Windows.Forms.TextBox
        Me.txtDirProd = New System.Windows.Forms.TextBox
        Me.txtStarring = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(224, 0)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 264)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.cboCategory)
        Me.Panel1.Controls.Add(Me.cboRating)
        Me.Panel1.Controls.Add(Me.cboStars)
        Me.Panel1.Controls.Add(Me.cboMedia)
        Me.Panel1.Controls.Add(Me.cboOwn)
        Me.Panel1.Controls.Add(Me.txtReview)
        Me.Panel1.Controls.Add(Me.txtDirProd)
        Me.Panel1.Controls.Add(Me.txtStarring)
        Me.Panel1.Controls.Add(Me.txtTitle)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Size = New System.Drawing.Size(224, 344)
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(168, 112)
        Me.cmdSave.Size = New System.Drawing.Size(48, 24)
        Me.cmdSave.Text = "Save"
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
        Me.cboCategory.Location = New System.Drawing.Point(64, 112)
        Me.cboCategory.Size = New System.Drawing.Size(88, 22)
        '
        'cboRating
        '
        Me.cboRating.Items.Add("G")
        Me.cboRating.Items.Add("PG")
        Me.cboRating.Items.Add("PG-13")
        Me.cboRating.Items.Add("R")
        Me.cboRating.Items.Add("NR")
        Me.cboRating.Location = New System.Drawing.Point(160, 80)
        Me.cboRating.Size = New System.Drawing.Size(40, 22)
        '
        'cboStars
        '
        Me.cboStars.Items.Add("1")
        Me.cboStars.Items.Add("2")
        Me.cboStars.Items.Add("3")
        Me.cboStars.Items.Add("4")
        Me.cboStars.Items.Add("5")
        Me.cboStars.Location = New System.Drawing.Point(48, 80)
        Me.cboStars.Size = New System.Drawing.Size(40, 22)
        '
        'cboMedia
        '
        Me.cboMedia.Items.Add("DVD")
        Me.cboMedia.Items.Add("VHS")
        Me.cboMedia.Location = New System.Drawing.Point(160, 48)
        Me.cboMedia.Size = New System.Drawing.Size(40, 22)
        '
        'cboOwn
        '
        Me.cboOwn.Items.Add("Y")
        Me.cboOwn.Items.Add("N")
        Me.cboOwn.Location = New System.Drawing.Point(48, 48)
        Me.cboOwn.Size = New System.Drawing.Size(40, 22)
        '
        'txtReview
        '
        Me.txtReview.Location = New System.Drawing.Point(8, 272)
        Me.txtReview.Multiline = True
        Me.txtReview.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReview.Size = New System.Drawing.Size(208, 72)
        Me.txtReview.Text = ""
        '
        'txtDirProd
        '
        Me.txtDirProd.Location = New System.Drawing.Point(8, 216)
        Me.txtDirProd.Multiline = True
        Me.txtDirProd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDirProd.Size = New System.Drawing.Size(208, 32)
        Me.txtDirProd.Text = ""
        '
        'txtStarring
        '
        Me.txtStarring.Location = New System.Drawing.Point(8, 160)
        Me.txtStarring.Multiline = True
        Me.txtStarring.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStarring.Size = New System.Drawing.Size(208, 32)
        Me.txtStarring.Text = ""
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(72, 8)
        Me.txtTitle.Size = New System.Drawing.Size(144, 22)
        Me.txtTitle.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 200)
        Me.Label8.Size = New System.Drawing.Size(136, 16)
        Me.Label8.Text = "Director/Producer"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 256)
        Me.Label7.Size = New System.Drawing.Size(120, 16)
        Me.Label7.Text = "Review / Summary"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 144)
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.Text = "Starring"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Size = New System.Drawing.Size(56, 32)
        Me.Label5.Text = "Category"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(104, 80)
        Me.Label4.Size = New System.Drawing.Size(56, 32)
        Me.Label4.Text = "Rating"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Size = New System.Drawing.Size(40, 32)
        Me.Label3.Text = "Stars"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(104, 48)
        Me.Label2.Size = New System.Drawing.Size(56, 32)
        Me.Label2.Text = "Media"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Size = New System.Drawing.Size(40, 32)
        Me.Label1.Text = "Own?"
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(64, 24)
        Me.lblTitle.Text = "Title"
        '
        'frmEdit
        '
        Me.ClientSize = New System.Drawing.Size(240, 352)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Text = "Edit"

    End Sub

    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button

    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboRating As System.Windows.Forms.ComboBox
    Friend WithEvents cboStars As System.Windows.Forms.ComboBox
    Friend WithEvents cboMedia As System.Windows.Forms.ComboBox
    Friend WithEvents cboOwn As System.Windows.Forms.ComboBox
    Friend WithEvents txtReview As System.Windows.Forms.TextBox
    Friend WithEvents txtDirProd As System.Windows.Forms.TextBox
    Friend WithEvents txtStarring As System.Windows.Forms.TextBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label

End Class
