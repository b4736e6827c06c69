Partial Class frm4SPResistor
    Inherits System.Windows.Forms.Form


    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents butcalc As PictureButton
    Friend WithEvents butclear As PictureButton
    Friend WithEvents butcalc1 As PictureButton
    Friend WithEvents butclear1 As PictureButton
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

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            IList1.Dispose()
            IList2.Dispose()
            IList3.Dispose()
        End If
        MyBase.Dispose(disposing)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtValues0 As System.Windows.Forms.TextBox
    Friend WithEvents lblValues2 As System.Windows.Forms.Label
    Friend WithEvents lblValues1 As System.Windows.Forms.Label
    Friend WithEvents txtValues1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lblValuesN1 As System.Windows.Forms.Label
    Friend WithEvents lblValuesN2 As System.Windows.Forms.Label
    Friend WithEvents lblValuesN3 As System.Windows.Forms.Label
    Friend WithEvents txtValuesN0 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtValuesN2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblValues3 As System.Windows.Forms.Label
    Friend WithEvents txtValues2 As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.TextBox
    Friend WithEvents IList1 As System.Windows.Forms.ImageList
    Friend WithEvents IList2 As System.Windows.Forms.ImageList
    Friend WithEvents IList3 As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm4SPResistor))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtValues2 = New System.Windows.Forms.TextBox
        Me.lblValues3 = New System.Windows.Forms.Label
        Me.txtValues1 = New System.Windows.Forms.TextBox
        Me.txtValues0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.TextBox
        Me.lblValues2 = New System.Windows.Forms.Label
        Me.lblValues1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtValuesN2 = New System.Windows.Forms.TextBox
        Me.txtValuesN1 = New System.Windows.Forms.TextBox
        Me.txtValuesN0 = New System.Windows.Forms.TextBox
        Me.lblValuesN3 = New System.Windows.Forms.Label
        Me.lblValuesN2 = New System.Windows.Forms.Label
        Me.lblValuesN1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.IList1 = New System.Windows.Forms.ImageList
        Me.IList2 = New System.Windows.Forms.ImageList
        Me.IList3 = New System.Windows.Forms.ImageList
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 246)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.txtValues2)
        Me.TabPage1.Controls.Add(Me.lblValues3)
        Me.TabPage1.Controls.Add(Me.txtValues1)
        Me.TabPage1.Controls.Add(Me.txtValues0)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.lblValues2)
        Me.TabPage1.Controls.Add(Me.lblValues1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 220)
        Me.TabPage1.Text = "SP Res"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(-33, 108)
        Me.Panel3.Size = New System.Drawing.Size(298, 3)
        '
        'txtValues2
        '
        Me.txtValues2.Location = New System.Drawing.Point(134, 152)
        Me.txtValues2.Size = New System.Drawing.Size(98, 22)
        Me.txtValues2.Text = ""
        '
        'lblValues3
        '
        Me.lblValues3.Location = New System.Drawing.Point(4, 152)
        Me.lblValues3.Size = New System.Drawing.Size(128, 22)
        Me.lblValues3.Text = "Total Parallel R (ohm)"
        '
        'txtValues1
        '
        Me.txtValues1.Location = New System.Drawing.Point(134, 122)
        Me.txtValues1.Size = New System.Drawing.Size(98, 22)
        Me.txtValues1.Text = ""
        '
        'txtValues0
        '
        Me.txtValues0.Location = New System.Drawing.Point(134, 44)
        Me.txtValues0.Size = New System.Drawing.Size(98, 22)
        Me.txtValues0.Text = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.MaxLength = 30
        Me.Label1.Multiline = True
        Me.Label1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Label1.Size = New System.Drawing.Size(240, 30)
        Me.Label1.Text = "Series-Parallel Resistors"
        '
        'lblValues2
        '
        Me.lblValues2.Location = New System.Drawing.Point(4, 122)
        Me.lblValues2.Size = New System.Drawing.Size(128, 22)
        Me.lblValues2.Text = "Total Series R (ohm)"
        '
        'lblValues1
        '
        Me.lblValues1.Location = New System.Drawing.Point(4, 44)
        Me.lblValues1.Size = New System.Drawing.Size(128, 22)
        Me.lblValues1.Text = "Resistance (ohm)"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(-33, 30)
        Me.Panel2.Size = New System.Drawing.Size(298, 3)
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.txtValuesN2)
        Me.TabPage3.Controls.Add(Me.txtValuesN1)
        Me.TabPage3.Controls.Add(Me.txtValuesN0)
        Me.TabPage3.Controls.Add(Me.lblValuesN3)
        Me.TabPage3.Controls.Add(Me.lblValuesN2)
        Me.TabPage3.Controls.Add(Me.lblValuesN1)
        Me.TabPage3.Controls.Add(Me.lblTitle)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Size = New System.Drawing.Size(232, 220)
        Me.TabPage3.Text = "   R2"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(-33, 30)
        Me.Panel4.Size = New System.Drawing.Size(298, 3)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(-33, 106)
        Me.Panel1.Size = New System.Drawing.Size(298, 3)
        '
        'txtValuesN2
        '
        Me.txtValuesN2.Location = New System.Drawing.Point(130, 120)
        Me.txtValuesN2.Text = ""
        '
        'txtValuesN1
        '
        Me.txtValuesN1.Location = New System.Drawing.Point(130, 76)
        Me.txtValuesN1.Text = ""
        '
        'txtValuesN0
        '
        Me.txtValuesN0.Location = New System.Drawing.Point(130, 44)
        Me.txtValuesN0.Text = ""
        '
        'lblValuesN3
        '
        Me.lblValuesN3.Location = New System.Drawing.Point(4, 122)
        Me.lblValuesN3.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN3.Text = "R2 (ohm)"
        '
        'lblValuesN2
        '
        Me.lblValuesN2.Location = New System.Drawing.Point(4, 76)
        Me.lblValuesN2.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN2.Text = "Total R (ohm)"
        '
        'lblValuesN1
        '
        Me.lblValuesN1.Location = New System.Drawing.Point(4, 46)
        Me.lblValuesN1.Size = New System.Drawing.Size(116, 20)
        Me.lblValuesN1.Text = "R1 (ohm)"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Gainsboro
        Me.lblTitle.MaxLength = 30
        Me.lblTitle.Multiline = True
        Me.lblTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblTitle.Size = New System.Drawing.Size(240, 30)
        Me.lblTitle.Text = "2 Resistors in Parallel ( One Resistor from Other and Total )"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem2.Text = "Save   |"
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
        'IList3
        '
        Me.IList3.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        Me.IList3.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        Me.IList3.ImageSize = New System.Drawing.Size(64, 20)
        '
        'frm4SPResistor
        '
        Me.ClientSize = New System.Drawing.Size(240, 270)
        Me.Controls.Add(Me.TabControl1)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Resistors - EngCalc"

    End Sub


End Class
