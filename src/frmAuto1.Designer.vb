Partial Class frmAuto1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            IList1.Dispose()
            IList2.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtValOP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtValOP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValOP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValOP0 As System.Windows.Forms.TextBox
    Friend WithEvents lblValues5 As System.Windows.Forms.Label
    Friend WithEvents lblValues4 As System.Windows.Forms.Label
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents lblValO2 As System.Windows.Forms.Label
    Friend WithEvents lblValO1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues0 As System.Windows.Forms.TextBox
    Friend WithEvents IList1 As System.Windows.Forms.ImageList
    Friend WithEvents IList2 As System.Windows.Forms.ImageList
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ibut0 As PictureButton
    Friend WithEvents ibut1 As PictureButton
    Friend WithEvents ibut2 As PictureButton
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAuto1))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblValues5 = New System.Windows.Forms.Label
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtValOP3 = New System.Windows.Forms.TextBox
        Me.txtValOP2 = New System.Windows.Forms.TextBox
        Me.txtValOP1 = New System.Windows.Forms.TextBox
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO2 = New System.Windows.Forms.Label
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.IList1 = New System.Windows.Forms.ImageList
        Me.IList2 = New System.Windows.Forms.ImageList
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 246)
        Me.TabPage1.Controls.Add(Me.txtValues2)
        Me.TabPage1.Controls.Add(Me.txtValues1)
        Me.TabPage1.Controls.Add(Me.txtValues0)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.lblValues5)
        Me.TabPage1.Controls.Add(Me.lblValues4)
        Me.TabPage1.Controls.Add(Me.lblValues3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 220)
        Me.TabPage1.Text = "Input"
        Me.txtValues2.Location = New System.Drawing.Point(134, 122)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)
        Me.txtValues2.Text = ""
        Me.txtValues1.Location = New System.Drawing.Point(134, 86)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)
        Me.txtValues1.Text = ""
        Me.txtValues0.Location = New System.Drawing.Point(134, 50)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.txtValues0.Text = ""
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(-4, 0)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = "Highway Crosswind "
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-33, 30)
        Me.Panel2.Size = New System.Drawing.Size(298, 3)
        Me.lblValues5.Location = New System.Drawing.Point(4, 122)
        Me.lblValues5.Size = New System.Drawing.Size(126, 22)
        Me.lblValues5.Text = "Wind Speed ( MPH )"
        Me.lblValues4.Location = New System.Drawing.Point(4, 86)
        Me.lblValues4.Size = New System.Drawing.Size(126, 30)
        Me.lblValues4.Text = "Wind (From) Compass Direction "
        Me.lblValues3.Location = New System.Drawing.Point(4, 48)
        Me.lblValues3.Size = New System.Drawing.Size(126, 28)
        Me.lblValues3.Text = "Highway Direction Compass Heading"
        Me.TabPage2.Controls.Add(Me.lblTitle)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.txtValOP3)
        Me.TabPage2.Controls.Add(Me.txtValOP2)
        Me.TabPage2.Controls.Add(Me.txtValOP1)
        Me.TabPage2.Controls.Add(Me.txtValOP0)
        Me.TabPage2.Controls.Add(Me.lblValO2)
        Me.TabPage2.Controls.Add(Me.lblValO1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 220)
        Me.TabPage2.Text = "Output"
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(-4, 0)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = "Highway Crosswind "
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-6, 30)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        Me.txtValOP3.Location = New System.Drawing.Point(132, 146)
        Me.txtValOP3.Text = ""
        Me.txtValOP2.Location = New System.Drawing.Point(132, 120)
        Me.txtValOP2.Text = ""
        Me.txtValOP1.Location = New System.Drawing.Point(132, 70)
        Me.txtValOP1.Text = ""
        Me.txtValOP0.Location = New System.Drawing.Point(132, 44)
        Me.txtValOP0.Text = ""
        Me.lblValO2.Location = New System.Drawing.Point(2, 120)
        Me.lblValO2.Size = New System.Drawing.Size(126, 30)
        Me.lblValO2.Text = "Highway Forward Speed ( MPH )"
        Me.lblValO1.Location = New System.Drawing.Point(2, 44)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Crosswind Factor ( MPH )"
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.Text = "Calc  |"
        Me.MenuItem2.Text = "Save   |"
        Me.MenuItem3.Text = "Clear   |"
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
        Me.IList2.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.IList2.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.IList2.ImageSize = New System.Drawing.Size(41, 20)
        Me.ClientSize = New System.Drawing.Size(240, 270)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Highway Crosswind - EngCalc"

    End Sub

End Class
