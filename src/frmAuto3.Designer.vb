Partial Public Class frmAuto3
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
    Friend WithEvents cboval0 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtValOP0 As System.Windows.Forms.TextBox
    Friend WithEvents lblValO1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValues0 As System.Windows.Forms.TextBox
    Friend WithEvents cboval1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblValues4 As System.Windows.Forms.Label
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents lblValues2 As System.Windows.Forms.Label
    Friend WithEvents lblValues1 As System.Windows.Forms.Label
    Friend WithEvents lblValues0 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents IList2 As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents IList1 As System.Windows.Forms.ImageList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAuto3))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.cboval1 = New System.Windows.Forms.ComboBox
        Me.lblValues4 = New System.Windows.Forms.Label
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cboval0 = New System.Windows.Forms.ComboBox
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.lblValues0 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtValOP0 = New System.Windows.Forms.TextBox
        Me.lblValO1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.IList1 = New System.Windows.Forms.ImageList
        Me.IList2 = New System.Windows.Forms.ImageList
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 246)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.cboval1)
        Me.TabPage1.Controls.Add(Me.lblValues4)
        Me.TabPage1.Controls.Add(Me.txtValues2)
        Me.TabPage1.Controls.Add(Me.txtValues1)
        Me.TabPage1.Controls.Add(Me.txtValues0)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.cboval0)
        Me.TabPage1.Controls.Add(Me.lblValues3)
        Me.TabPage1.Controls.Add(Me.lblValues2)
        Me.TabPage1.Controls.Add(Me.lblValues1)
        Me.TabPage1.Controls.Add(Me.lblValues0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 220)
        Me.TabPage1.Text = "Input"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(304, 64)
        Me.ComboBox2.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox2.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(304, 18)
        Me.ComboBox1.Size = New System.Drawing.Size(98, 22)
        Me.ComboBox1.Visible = False
        '
        'cboval1
        '
        Me.cboval1.Location = New System.Drawing.Point(134, 74)
        Me.cboval1.Size = New System.Drawing.Size(98, 22)
        '
        'lblValues4
        '
        Me.lblValues4.Location = New System.Drawing.Point(4, 178)
        Me.lblValues4.Size = New System.Drawing.Size(126, 28)
        Me.lblValues4.Text = "Price Per Gallon Of Gas "
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(134, 178)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)
        Me.txtValues2.Text = ""
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(134, 142)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)
        Me.txtValues1.Text = ""
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(134, 106)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.txtValues0.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Location = New System.Drawing.Point(-4, 0)
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = "Annual Gas Cost Approximation "
        Me.Label1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-33, 30)
        Me.Panel2.Size = New System.Drawing.Size(298, 3)
        '
        'cboval0
        '
        Me.cboval0.Location = New System.Drawing.Point(134, 42)
        Me.cboval0.Size = New System.Drawing.Size(98, 22)
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(4, 142)
        Me.lblValues3.Size = New System.Drawing.Size(126, 32)
        Me.lblValues3.Text = "Annual Miles(To The Nearest 1000 ) "
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(4, 106)
        Me.lblValues2.Size = New System.Drawing.Size(126, 30)
        Me.lblValues2.Text = "Average miles per gallon "
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(4, 74)
        Me.lblValues1.Size = New System.Drawing.Size(126, 22)
        Me.lblValues1.Text = "Vehicle(Other)"
        '
        'lblValues0
        '
        Me.lblValues0.Location = New System.Drawing.Point(4, 42)
        Me.lblValues0.Size = New System.Drawing.Size(126, 22)
        Me.lblValues0.Text = "Vehicle(American)"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblTitle)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.txtValOP0)
        Me.TabPage2.Controls.Add(Me.lblValO1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 220)
        Me.TabPage2.Text = "Output"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.Location = New System.Drawing.Point(-4, 0)
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = "Annual Gas Cost Approximation "
        Me.lblTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-6, 30)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'txtValOP0
        '
        Me.txtValOP0.Location = New System.Drawing.Point(132, 48)
        Me.txtValOP0.Text = ""
        '
        'lblValO1
        '
        Me.lblValO1.Location = New System.Drawing.Point(2, 48)
        Me.lblValO1.Size = New System.Drawing.Size(126, 30)
        Me.lblValO1.Text = "Expense For One Years's Gas "
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Calc  |"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Save   |"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Clear   |"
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
        'frmAuto3
        '
        Me.ClientSize = New System.Drawing.Size(240, 270)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Annual Gas Cost Approximation  - EngCalc"

    End Sub
End Class
