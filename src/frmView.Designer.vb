Partial Public Class frmView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblOwn As System.Windows.Forms.Label
    Friend WithEvents lblReview As System.Windows.Forms.Label
    Friend WithEvents lblDirProd As System.Windows.Forms.Label
    Friend WithEvents lblStarring As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblStars As System.Windows.Forms.Label
    Friend WithEvents lblRating As System.Windows.Forms.Label
    Friend WithEvents lblMedia As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblMedia = New System.Windows.Forms.Label
        Me.lblRating = New System.Windows.Forms.Label
        Me.lblStars = New System.Windows.Forms.Label
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblStarring = New System.Windows.Forms.Label
        Me.lblDirProd = New System.Windows.Forms.Label
        Me.lblReview = New System.Windows.Forms.Label
        Me.lblOwn = New System.Windows.Forms.Label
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
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panel1.Controls.Add(Me.lblMedia)
        Me.Panel1.Controls.Add(Me.lblRating)
        Me.Panel1.Controls.Add(Me.lblStars)
        Me.Panel1.Controls.Add(Me.lblCategory)
        Me.Panel1.Controls.Add(Me.lblStarring)
        Me.Panel1.Controls.Add(Me.lblDirProd)
        Me.Panel1.Controls.Add(Me.lblReview)
        Me.Panel1.Controls.Add(Me.lblOwn)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Size = New System.Drawing.Size(216, 360)
        '
        'lblMedia
        '
        Me.lblMedia.Location = New System.Drawing.Point(144, 56)
        Me.lblMedia.Size = New System.Drawing.Size(40, 32)
        Me.lblMedia.Text = "Label17"
        '
        'lblRating
        '
        Me.lblRating.Location = New System.Drawing.Point(144, 88)
        Me.lblRating.Size = New System.Drawing.Size(40, 32)
        Me.lblRating.Text = "Label16"
        '
        'lblStars
        '
        Me.lblStars.Location = New System.Drawing.Point(40, 88)
        Me.lblStars.Size = New System.Drawing.Size(40, 32)
        Me.lblStars.Text = "Label15"
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(64, 120)
        Me.lblCategory.Size = New System.Drawing.Size(136, 32)
        Me.lblCategory.Text = "Label14"
        '
        'lblStarring
        '
        Me.lblStarring.Location = New System.Drawing.Point(0, 168)
        Me.lblStarring.Size = New System.Drawing.Size(208, 32)
        Me.lblStarring.Text = "Label13"
        '
        'lblDirProd
        '
        Me.lblDirProd.Location = New System.Drawing.Point(0, 224)
        Me.lblDirProd.Size = New System.Drawing.Size(208, 40)
        Me.lblDirProd.Text = "Label12"
        '
        'lblReview
        '
        Me.lblReview.Location = New System.Drawing.Point(0, 288)
        Me.lblReview.Size = New System.Drawing.Size(208, 72)
        Me.lblReview.Text = "Label11"
        '
        'lblOwn
        '
        Me.lblOwn.Location = New System.Drawing.Point(40, 56)
        Me.lblOwn.Size = New System.Drawing.Size(40, 32)
        Me.lblOwn.Text = "Label9"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(0, 208)
        Me.Label8.Size = New System.Drawing.Size(136, 16)
        Me.Label8.Text = "Director/Producer"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(0, 272)
        Me.Label7.Size = New System.Drawing.Size(120, 16)
        Me.Label7.Text = "Review / Summary"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(0, 152)
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.Text = "Starring"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(0, 120)
        Me.Label5.Size = New System.Drawing.Size(64, 32)
        Me.Label5.Text = "Category:"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(96, 88)
        Me.Label4.Size = New System.Drawing.Size(56, 32)
        Me.Label4.Text = "Rating:"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(0, 88)
        Me.Label3.Size = New System.Drawing.Size(40, 32)
        Me.Label3.Text = "Stars:"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(96, 56)
        Me.Label2.Size = New System.Drawing.Size(56, 32)
        Me.Label2.Text = "Media:"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(0, 56)
        Me.Label1.Size = New System.Drawing.Size(40, 32)
        Me.Label1.Text = "Own?"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Size = New System.Drawing.Size(192, 56)
        Me.lblTitle.Text = "Label1"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Edit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Delete"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(224, 0)
        Me.VScrollBar1.Maximum = 91
        Me.VScrollBar1.Size = New System.Drawing.Size(16, 256)
        '
        'frmView
        '
        Me.ClientSize = New System.Drawing.Size(240, 361)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Text = "View"

    End Sub

End Class
