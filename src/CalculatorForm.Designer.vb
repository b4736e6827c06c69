Partial Class CalculatorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            IList1.Dispose()
            IList2.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents lblvalues1 As System.Windows.Forms.Label
    Friend WithEvents ibut1 As PictureButton
    Friend WithEvents ibut2 As PictureButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents txtValues3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues4 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents lblvalues2 As System.Windows.Forms.Label
    Friend WithEvents lblvalues3 As System.Windows.Forms.Label
    Friend WithEvents lblvalues4 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IList1 As System.Windows.Forms.ImageList
    Friend WithEvents IList2 As System.Windows.Forms.ImageList
    Friend WithEvents ibut3 As PictureButton
    Friend WithEvents ibut4 As PictureButton
    Friend WithEvents ibut5 As PictureButton
    Friend WithEvents ibut6 As PictureButton
    Friend WithEvents ibut7 As PictureButton
    Friend WithEvents ibut8 As PictureButton
    Friend WithEvents ibut9 As PictureButton
    Friend WithEvents ibutdec As PictureButton
    Friend WithEvents ibacksp As PictureButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CalculatorForm))
        Me.lblvalues1 = New System.Windows.Forms.Label()
        Me.lblvalues2 = New System.Windows.Forms.Label()
        Me.txtValues1 = New System.Windows.Forms.TextBox()
        Me.lblvalues3 = New System.Windows.Forms.Label()
        Me.txtValues3 = New System.Windows.Forms.TextBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.lblvalues4 = New System.Windows.Forms.Label()
        Me.txtValues2 = New System.Windows.Forms.TextBox()
        Me.txtValues4 = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.IList1 = New System.Windows.Forms.ImageList()
        Me.IList2 = New System.Windows.Forms.ImageList()
        '
        'lblvalues1
        '
        Me.lblvalues1.Location = New System.Drawing.Point(4, 62)
        Me.lblvalues1.Size = New System.Drawing.Size(126, 20)
        '
        'lblvalues2
        '
        Me.lblvalues2.Location = New System.Drawing.Point(4, 88)
        Me.lblvalues2.Size = New System.Drawing.Size(126, 20)
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(138, 60)
        Me.txtValues1.Text = ""
        '
        'lblvalues3
        '
        Me.lblvalues3.Location = New System.Drawing.Point(4, 114)
        Me.lblvalues3.Size = New System.Drawing.Size(126, 20)
        '
        'txtValues3
        '
        Me.txtValues3.Location = New System.Drawing.Point(138, 112)
        Me.txtValues3.Text = ""
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem4)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Calc  |"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Save    |"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "Clear   |"
        '
        'lblvalues4
        '
        Me.lblvalues4.Location = New System.Drawing.Point(4, 140)
        Me.lblvalues4.Size = New System.Drawing.Size(126, 20)
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(138, 86)
        Me.txtValues2.Text = ""
        '
        'txtValues4
        '
        Me.txtValues4.Location = New System.Drawing.Point(138, 138)
        Me.txtValues4.Text = ""
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(2, 2)
        Me.lblTitle.Size = New System.Drawing.Size(236, 20)
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-29, 24)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(2, 34)
        Me.Label1.Size = New System.Drawing.Size(236, 20)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'IList1
        '
        Me.IList1.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.IList1.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.IList1.ImageSize = New System.Drawing.Size(17, 20)
        '
        'IList2
        '
        Me.IList2.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.IList2.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.IList2.ImageSize = New System.Drawing.Size(41, 20)
        '
        'CalculatorForm
        '
        Me.ClientSize = New System.Drawing.Size(240, 270)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtValues4)
        Me.Controls.Add(Me.txtValues2)
        Me.Controls.Add(Me.lblvalues4)
        Me.Controls.Add(Me.txtValues3)
        Me.Controls.Add(Me.lblvalues3)
        Me.Controls.Add(Me.txtValues1)
        Me.Controls.Add(Me.lblvalues2)
        Me.Controls.Add(Me.lblvalues1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "EngCalc "

    End Sub

End Class
