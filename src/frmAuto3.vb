' Computes a yearly fuel cost from miles per gallon, annual miles and fuel price, and lets the
' user fill the first value by picking a vehicle from one of two model lists. Each model list has
' a companion combo box holding mileage strings in the same order, and a selection copies the
' companion's text into txtValues0 by index. An on-screen keypad built in the constructor appends
' characters to whichever of the three input boxes bytCntrIndex1 names. Focus, click, key-press
' and text-change handlers keep that field pointing at the last box used. MenuItem1 validates the
' inputs, writes the cost into txtValOP0 and moves to the second tab, while MenuItem3 clears the
' boxes.
Imports System.ComponentModel

Public Class frmAuto3
    Inherits System.Windows.Forms.Form

    Dim Vwire As String
    ''' <summary>
    ''' Keypad target: 1, 2 or 3 for txtValues0, txtValues1 or txtValues2. It starts at 0, and for 0
    ''' or any value outside 1 to 3 the keypad and backspace change nothing, because NumDisplay and
    ''' ibacksp_Click act only on those three values.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    ''' <summary>
    ''' Character code of the last key pressed in txtValues0 or txtValues2. It is kept as a field so
    ''' the Click and TextChanged handlers can rerun the same check on it, and the KeyPress handlers
    ''' set it to 0 to mark a rejected key.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    ''' <summary>
    ''' Set to the box number by txtValues0_Click and the TextChanged handlers, alongside
    ''' bytCntrIndex1.
    ''' </summary>
    Dim flgip As Integer
    Dim flgHelp As String = 0
    ''' <summary>
    ''' One help form is created along with this form and then reused, so each Show brings up the
    ''' same instance rather than a new one.
    ''' </summary>
    Dim hp As New frmHelp

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the click handlers below attach as soon as the
    ''' constructor assigns each new PictureButton to its field.
    ''' </summary>
    Friend WithEvents ibut0 As EngCalc.PictureButton
    Friend WithEvents ibut1 As EngCalc.PictureButton
    Friend WithEvents ibut2 As EngCalc.PictureButton
    Friend WithEvents ibut3 As EngCalc.PictureButton
    Friend WithEvents ibut4 As EngCalc.PictureButton
    Friend WithEvents ibut5 As EngCalc.PictureButton
    Friend WithEvents ibut6 As EngCalc.PictureButton
    Friend WithEvents ibut7 As EngCalc.PictureButton
    Friend WithEvents ibut8 As EngCalc.PictureButton
    Friend WithEvents ibut9 As EngCalc.PictureButton
    Friend WithEvents ibutdec As EngCalc.PictureButton
    Friend WithEvents ibacksp As EngCalc.PictureButton

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ' The keypad is built after InitializeComponent because the image lists are filled there.
        ' Buttons sit at y = 250, below the 246-pixel tab control. From left to right they are 1
        ' to 9, 0, "." and backspace. Backspace ends at x = 239, which fits a 240-pixel width.
        ibut0 = New PictureButton
        ' Setting Parent adds the button to this form's controls, which is what makes it appear;
        ' Bounds is in form pixels.
        ibut0.Parent = Me
        ibut0.Bounds = New Rectangle(162, 250, 17, 20)
        ibut0.ForeColor = Color.Black
        ' Digit k takes images 2k and 2k+1 of IList1 for its normal and pressed faces, so 0 uses
        ' images 0 and 1, and 9 uses 18 and 19. The decimal point takes 20 and 21, so IList1 must
        ' hold at least 22 images in that order.
        ibut0.BackgroundImage = IList1.Images(0)
        ibut0.PressedImage = IList1.Images(1)

        ibut1 = New PictureButton
        ibut1.Parent = Me
        ibut1.Bounds = New Rectangle(0, 250, 17, 20)
        ibut1.ForeColor = Color.Black
        ibut1.BackgroundImage = IList1.Images(2)
        ibut1.PressedImage = IList1.Images(3)

        ibut2 = New PictureButton
        ibut2.Parent = Me
        ibut2.Bounds = New Rectangle(18, 250, 17, 20)
        ibut2.ForeColor = Color.Black
        ibut2.BackgroundImage = IList1.Images(4)
        ibut2.PressedImage = IList1.Images(5)

        ibut3 = New PictureButton
        ibut3.Parent = Me
        ibut3.Bounds = New Rectangle(36, 250, 17, 20)
        ibut3.ForeColor = Color.Black
        ibut3.BackgroundImage = IList1.Images(6)
        ibut3.PressedImage = IList1.Images(7)

        ibut4 = New PictureButton
        ibut4.Parent = Me
        ibut4.Bounds = New Rectangle(54, 250, 17, 20)
        ibut4.ForeColor = Color.Black
        ibut4.BackgroundImage = IList1.Images(8)
        ibut4.PressedImage = IList1.Images(9)

        ibut5 = New PictureButton
        ibut5.Parent = Me
        ibut5.Bounds = New Rectangle(72, 250, 17, 20)
        ibut5.ForeColor = Color.Black
        ibut5.BackgroundImage = IList1.Images(10)
        ibut5.PressedImage = IList1.Images(11)

        ibut6 = New PictureButton
        ibut6.Parent = Me
        ibut6.Bounds = New Rectangle(90, 250, 17, 20)
        ibut6.ForeColor = Color.Black
        ibut6.BackgroundImage = IList1.Images(12)
        ibut6.PressedImage = IList1.Images(13)

        ibut7 = New PictureButton
        ibut7.Parent = Me
        ibut7.Bounds = New Rectangle(108, 250, 17, 20)
        ibut7.ForeColor = Color.Black
        ibut7.BackgroundImage = IList1.Images(14)
        ibut7.PressedImage = IList1.Images(15)

        ibut8 = New PictureButton
        ibut8.Parent = Me
        ibut8.Bounds = New Rectangle(126, 250, 17, 20)
        ibut8.ForeColor = Color.Black
        ibut8.BackgroundImage = IList1.Images(16)
        ibut8.PressedImage = IList1.Images(17)

        ibut9 = New PictureButton
        ibut9.Parent = Me
        ibut9.Bounds = New Rectangle(144, 250, 17, 20)
        ibut9.ForeColor = Color.Black
        ibut9.BackgroundImage = IList1.Images(18)
        ibut9.PressedImage = IList1.Images(19)

        ibutdec = New PictureButton
        ibutdec.Parent = Me
        ibutdec.Bounds = New Rectangle(180, 250, 17, 20)
        ibutdec.ForeColor = Color.Black
        ibutdec.BackgroundImage = IList1.Images(20)
        ibutdec.PressedImage = IList1.Images(21)

        ibacksp = New PictureButton
        ibacksp.Parent = Me
        ' Backspace is wider, at 41 pixels, and takes its two faces from IList2, which therefore
        ' needs at least two images.
        ibacksp.Bounds = New Rectangle(198, 250, 41, 20)
        ibacksp.ForeColor = Color.Black
        ibacksp.BackgroundImage = IList2.Images(0)
        ibacksp.PressedImage = IList2.Images(1)

    End Sub

#End Region

    ''' <summary>
    ''' Fills two pairs of lists that are matched only by position: cboval0 with ComboBox1 (64
    ''' entries each) and cboval1 with ComboBox2 (47 each). The selection handlers copy
    ''' SelectedIndex across. Inserting, removing or sorting a model without doing the same to its
    ''' mileage at the same position shifts every later mileage onto the wrong model. Repeated
    ''' mileage strings are harmless because nothing looks them up by value.
    ''' </summary>
    Private Sub frmAuto3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cboval0.Items.Add("Buick, Century")
        Me.cboval0.Items.Add("Buick, DeVille")
        Me.cboval0.Items.Add("Buick, LeSabre")
        Me.cboval0.Items.Add("Buick, Park Avenue")
        Me.cboval0.Items.Add("Buick, Regal")
        Me.cboval0.Items.Add("Chevrolet, Astro")
        Me.cboval0.Items.Add("Chevrolet, Blazer")
        Me.cboval0.Items.Add("Chevrolet, Cavalier")
        Me.cboval0.Items.Add("Chevrolet, Chevy Van+Express")
        Me.cboval0.Items.Add("Chevrolet, Corvette")
        Me.cboval0.Items.Add("Chevrolet, Impala")
        Me.cboval0.Items.Add("Chevrolet, Lumina")
        Me.cboval0.Items.Add("Chevrolet, Malibu")
        Me.cboval0.Items.Add("Chevrolet, S-Series Pickup")
        Me.cboval0.Items.Add("Chevrolet, Silverado ")
        Me.cboval0.Items.Add("Chevrolet, Suburban ")
        Me.cboval0.Items.Add("Chevrolet, Tahoe ")
        Me.cboval0.Items.Add("Chevrolet, Venture ")
        Me.cboval0.Items.Add("Chrysler, 300M ")
        Me.cboval0.Items.Add("Chrysler, Concorde")
        Me.cboval0.Items.Add("Chrysler, Sebring Convertible")
        Me.cboval0.Items.Add("Chrysler, Town & Country ")
        Me.cboval0.Items.Add("Dodge, Caravan")
        Me.cboval0.Items.Add("Dodge, Dakota")
        Me.cboval0.Items.Add("Dodge, Durango")
        Me.cboval0.Items.Add("Dodge, Intrepid")
        Me.cboval0.Items.Add("Dodge, Neon")
        Me.cboval0.Items.Add("Dodge, Ram Pickup")
        Me.cboval0.Items.Add("Dodge, Ram Van and Wagon")
        Me.cboval0.Items.Add("Dodge, Stratus")
        Me.cboval0.Items.Add("Ford, Contour")
        Me.cboval0.Items.Add("Ford, Crown Victoria")
        Me.cboval0.Items.Add("Ford, Econoline+Club Wagon")
        Me.cboval0.Items.Add("Ford, Escort")
        Me.cboval0.Items.Add("Ford, Expedition")
        Me.cboval0.Items.Add("Ford, Explorer ")
        Me.cboval0.Items.Add("Ford, F-Series ")
        Me.cboval0.Items.Add("Ford, Focus ")
        Me.cboval0.Items.Add("Ford, Mustang ")
        Me.cboval0.Items.Add("Ford, Ranger ")
        Me.cboval0.Items.Add("Ford, Taurus ")
        Me.cboval0.Items.Add("Ford, Windstar")
        Me.cboval0.Items.Add("GMC, Jimmy ")
        Me.cboval0.Items.Add("GMC, Sierra")
        Me.cboval0.Items.Add("GMC, Sonoma")
        Me.cboval0.Items.Add("GMC, Yukon ")
        Me.cboval0.Items.Add("Jeep, Cherokee")
        Me.cboval0.Items.Add("Jeep, Grand Cherokee")
        Me.cboval0.Items.Add("Jeep, Wrangler ")
        Me.cboval0.Items.Add("Kia, Sportgage ")
        Me.cboval0.Items.Add("Lincoln, Town Car")
        Me.cboval0.Items.Add("Mercury, Cougar (FWD)")
        Me.cboval0.Items.Add("Mercury Mountaineer ")
        Me.cboval0.Items.Add("Mercury, Sable ")
        Me.cboval0.Items.Add("Mercury, Grand Marquis ")
        Me.cboval0.Items.Add("Oldsmobile, Alero ")
        Me.cboval0.Items.Add("Oldsmobile, Intrigue")
        Me.cboval0.Items.Add("Plymouth, Breeze ")
        Me.cboval0.Items.Add("Plymouth, Neon ")
        Me.cboval0.Items.Add("Plymouth, Voyager")
        Me.cboval0.Items.Add("Pontiac, Grand Am")
        Me.cboval0.Items.Add("Pontiac, Grand Prix ")
        Me.cboval0.Items.Add("Pontiac, Sunfire ")
        Me.cboval0.Items.Add("Saturn, SL+SC+SW+EV1")


        ' Mileage strings for cboval0, one per model in the same order. The text is copied
        ' straight into txtValues0, so each entry must stay in a form that IsNumeric and CDbl
        ' accept.
        Me.ComboBox1.Items.Add("24.50")
        Me.ComboBox1.Items.Add("21.50")
        Me.ComboBox1.Items.Add("24.50")
        Me.ComboBox1.Items.Add("23.50")
        Me.ComboBox1.Items.Add("22.50")
        Me.ComboBox1.Items.Add("17.00")
        Me.ComboBox1.Items.Add("18.00")
        Me.ComboBox1.Items.Add("27.00")
        Me.ComboBox1.Items.Add("15.50")
        Me.ComboBox1.Items.Add("22.00")
        Me.ComboBox1.Items.Add("26.00")
        Me.ComboBox1.Items.Add("24.50")
        Me.ComboBox1.Items.Add("27.50")
        Me.ComboBox1.Items.Add("18.50")
        Me.ComboBox1.Items.Add("15.00")
        Me.ComboBox1.Items.Add("16.00")
        Me.ComboBox1.Items.Add("17.00")
        Me.ComboBox1.Items.Add("22.50")
        Me.ComboBox1.Items.Add("22.50")
        Me.ComboBox1.Items.Add("24.00")
        Me.ComboBox1.Items.Add("25.50")
        Me.ComboBox1.Items.Add("21.00")
        Me.ComboBox1.Items.Add("22.50")
        Me.ComboBox1.Items.Add("16.00")
        Me.ComboBox1.Items.Add("15.00")
        Me.ComboBox1.Items.Add("24.00")
        Me.ComboBox1.Items.Add("35.00")
        Me.ComboBox1.Items.Add("15.00")
        Me.ComboBox1.Items.Add("16.00")
        Me.ComboBox1.Items.Add("23.00")
        Me.ComboBox1.Items.Add("24.50")
        Me.ComboBox1.Items.Add("20.50")
        Me.ComboBox1.Items.Add("16.00")
        Me.ComboBox1.Items.Add("29.50")
        Me.ComboBox1.Items.Add("14.00")
        Me.ComboBox1.Items.Add("17.00")
        Me.ComboBox1.Items.Add("15.50")
        Me.ComboBox1.Items.Add("29.50")
        Me.ComboBox1.Items.Add("23.50")
        Me.ComboBox1.Items.Add("20.00")
        Me.ComboBox1.Items.Add("24.00")
        Me.ComboBox1.Items.Add("17.00")
        Me.ComboBox1.Items.Add("18.50")
        Me.ComboBox1.Items.Add("18.00")
        Me.ComboBox1.Items.Add("18.50")
        Me.ComboBox1.Items.Add("16.00")
        Me.ComboBox1.Items.Add("17.50")
        Me.ComboBox1.Items.Add("18.50")
        Me.ComboBox1.Items.Add("17.00")
        Me.ComboBox1.Items.Add("20.50")
        Me.ComboBox1.Items.Add("20.50")
        Me.ComboBox1.Items.Add("29.00")
        Me.ComboBox1.Items.Add("17.00")
        Me.ComboBox1.Items.Add("24.00")
        Me.ComboBox1.Items.Add("20.50")
        Me.ComboBox1.Items.Add("26.00")
        Me.ComboBox1.Items.Add("23.00")
        Me.ComboBox1.Items.Add("26.50")
        Me.ComboBox1.Items.Add("28.00")
        Me.ComboBox1.Items.Add("14.00")
        Me.ComboBox1.Items.Add("26.00")
        Me.ComboBox1.Items.Add("24.50")
        Me.ComboBox1.Items.Add("24.50")
        Me.ComboBox1.Items.Add("32.00")

        Me.cboval1.Items.Add("Acura, Integra")
        Me.cboval1.Items.Add("Acura, TL")
        Me.cboval1.Items.Add("BMW, 3-series ")
        Me.cboval1.Items.Add("BMW, 5-series ")
        Me.cboval1.Items.Add("BMW, 7-series ")
        Me.cboval1.Items.Add("Honda, Accord")
        Me.cboval1.Items.Add("Honda, Civic")
        Me.cboval1.Items.Add("Honda, CR-V ")
        Me.cboval1.Items.Add("Honda, Odyssey")
        Me.cboval1.Items.Add("Hyundai, Elantra")
        Me.cboval1.Items.Add("Isuzu, Rodeo ")
        Me.cboval1.Items.Add("Lexus, ES-300 ")
        Me.cboval1.Items.Add("Lexus, LS-400 ")
        Me.cboval1.Items.Add("Lexus, RX ")
        Me.cboval1.Items.Add("Mazda, 626 ")
        Me.cboval1.Items.Add("Mazda, Miata ")
        Me.cboval1.Items.Add("Mazda, Protege ")
        Me.cboval1.Items.Add("Mercedes, E-Class")
        Me.cboval1.Items.Add("Mitsubishi, Eclipse")
        Me.cboval1.Items.Add("Mitsubishi, Galant ")
        Me.cboval1.Items.Add("Mitsubishi, Mirage ")
        Me.cboval1.Items.Add("Mitsubishi, Montero Sport ")
        Me.cboval1.Items.Add("Nissan,  Altima ")
        Me.cboval1.Items.Add("Nissan,  Frontier ")
        Me.cboval1.Items.Add("Nissan, Maxima ")
        Me.cboval1.Items.Add("Nissan, Pathfinder ")
        Me.cboval1.Items.Add("Nissan, Sentra ")
        Me.cboval1.Items.Add("Nissan, Xterra ")
        Me.cboval1.Items.Add("Pontiac, Montana ")
        Me.cboval1.Items.Add("Saab, 9-5 ")
        Me.cboval1.Items.Add("Subaru, Forester ")
        Me.cboval1.Items.Add("Subaru, Legacy ")
        Me.cboval1.Items.Add("Toyota, 4Runner ")
        Me.cboval1.Items.Add("Toyota, Avalon")
        Me.cboval1.Items.Add("Toyota, Camry")
        Me.cboval1.Items.Add("Toyota, Corolla")
        Me.cboval1.Items.Add("Toyota, RAV4 ")
        Me.cboval1.Items.Add("Toyota, Sienna")
        Me.cboval1.Items.Add("Toyota, Tacoma ")
        Me.cboval1.Items.Add("Volkswagen, Cabrio")
        Me.cboval1.Items.Add("Volkswagen, Jetta ")
        Me.cboval1.Items.Add("Volkswagen, New Beetle")
        Me.cboval1.Items.Add("Volkswagen, Passat")
        Me.cboval1.Items.Add("Volvo, 70/800 Series")
        Me.cboval1.Items.Add("Volvo, S70 ")
        Me.cboval1.Items.Add("Volvo, S80")
        Me.cboval1.Items.Add("Volvo, V70 ")


        ' Mileage strings for cboval1, paired by position with the 47 models above.
        Me.ComboBox2.Items.Add("28.00")
        Me.ComboBox2.Items.Add("23.00")
        Me.ComboBox2.Items.Add("23.50")
        Me.ComboBox2.Items.Add("22.00")
        Me.ComboBox2.Items.Add("20.00")
        Me.ComboBox2.Items.Add("24.50")
        Me.ComboBox2.Items.Add("32.50")
        Me.ComboBox2.Items.Add("23.50")
        Me.ComboBox2.Items.Add("22.00")
        Me.ComboBox2.Items.Add("26.50")
        Me.ComboBox2.Items.Add("18.00")
        Me.ComboBox2.Items.Add("22.50")
        Me.ComboBox2.Items.Add("21.50")
        Me.ComboBox2.Items.Add("20.50")
        Me.ComboBox2.Items.Add("25.50")
        Me.ComboBox2.Items.Add("25.50")
        Me.ComboBox2.Items.Add("28.00")
        Me.ComboBox2.Items.Add("25.50")
        Me.ComboBox2.Items.Add("23.50")
        Me.ComboBox2.Items.Add("24.50")
        Me.ComboBox2.Items.Add("29.50")
        Me.ComboBox2.Items.Add("18.50")
        Me.ComboBox2.Items.Add("24.50")
        Me.ComboBox2.Items.Add("17.00")
        Me.ComboBox2.Items.Add("24.00")
        Me.ComboBox2.Items.Add("17.00")
        Me.ComboBox2.Items.Add("29.50")
        Me.ComboBox2.Items.Add("17.00")
        Me.ComboBox2.Items.Add("21.50")
        Me.ComboBox2.Items.Add("22.50")
        Me.ComboBox2.Items.Add("23.50")
        Me.ComboBox2.Items.Add("24.50")
        Me.ComboBox2.Items.Add("20.00")
        Me.ComboBox2.Items.Add("25.00")
        Me.ComboBox2.Items.Add("26.50")
        Me.ComboBox2.Items.Add("32.00")
        Me.ComboBox2.Items.Add("26.50")
        Me.ComboBox2.Items.Add("21.00")
        Me.ComboBox2.Items.Add("19.50")
        Me.ComboBox2.Items.Add("25.00")
        Me.ComboBox2.Items.Add("25.00")
        Me.ComboBox2.Items.Add("25.00")
        Me.ComboBox2.Items.Add("22.00")
        Me.ComboBox2.Items.Add("24.00")
        Me.ComboBox2.Items.Add("24.00")
        Me.ComboBox2.Items.Add("18.00")
        Me.ComboBox2.Items.Add("24.00")

    End Sub

    ''' <summary>
    ''' Reads the three boxes as text and converts them only after all pass IsNumeric. A failed
    ''' check therefore leaves the previous result in txtValOP0 and stays on the current tab.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        Dim MilesPerGallon, AnnualMiles, GasPrice As String
        MilesPerGallon = Me.txtValues0.Text
        AnnualMiles = Me.txtValues1.Text
        GasPrice = Me.txtValues2.Text
        ' Empty boxes, and boxes holding text that is not a number such as "." or "-", are
        ' rejected here, before CDbl.
        If ((Not IsNumeric(MilesPerGallon)) Or (Not IsNumeric(AnnualMiles)) Or (Not IsNumeric(GasPrice))) Then
            MsgBox("Enter the values")
            Exit Sub
        Else
            ' Annual cost = miles / mpg * price. For example, 12000 miles at 24 mpg and 1.50 per
            ' gallon gives 12000 / 24 * 1.5 = 750. Math.Round rounds halves to the even whole
            ' number, so 62.5 shows as 62. A zero mpg gives an infinite double rather than an
            ' exception.
            Me.txtValOP0.Text = Math.Round((CDbl(AnnualMiles) / CDbl(MilesPerGallon) * CDbl(GasPrice)))
        End If

        ' The hint is shown only when starting from the first tab. The switch to tab index 1 below
        ' happens either way, so the result tab stays in view when the calculation is run again
        ' from it.
        If Me.TabControl1.SelectedIndex = 0 Then
            MsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "EngCalc - CYVELOR Tech")
        End If
        Me.TabControl1.SelectedIndex = 1

    End Sub


    ''' <summary>
    ''' Putting the output into the title label as "label = value" lets a result wider than the box
    ''' be read in full. An empty output leaves the title as it was.
    ''' </summary>
    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        If Len(Me.txtValOP0.Text) > 0 Then
            Me.lblTitle.Text = Me.lblValO1.Text & " = " & Me.txtValOP0.Text
            Me.txtValOP0.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Each keypad button passes its single character to NumDisplay, which appends it to the box
    ''' chosen by bytCntrIndex1.
    ''' </summary>
    Private Sub ibut1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut1.Click
        NumDisplay("1")
    End Sub

    Private Sub ibut2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut2.Click
        NumDisplay("2")
    End Sub

    Private Sub ibut3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut3.Click
        NumDisplay("3")
    End Sub

    Private Sub ibut4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut4.Click
        NumDisplay("4")
    End Sub

    Private Sub ibut5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut5.Click
        NumDisplay("5")
    End Sub

    Private Sub ibut6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut6.Click
        NumDisplay("6")
    End Sub

    Private Sub ibut7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut7.Click
        NumDisplay("7")
    End Sub

    Private Sub ibut8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut8.Click
        NumDisplay("8")
    End Sub

    Private Sub ibut9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut9.Click
        NumDisplay("9")
    End Sub

    Private Sub ibut0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut0.Click
        NumDisplay("0")
    End Sub

    Private Sub ibutdec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibutdec.Click
        NumDisplay(".")
    End Sub
    ''' <summary>
    ''' A loop from bytCntrIndex1 to itself runs exactly once with LoopCounter equal to the target,
    ''' so the three tests pick at most one box. Keypad input is not filtered the way typed keys
    ''' are, so a string such as 1.2.3 can be built here and is caught later by the IsNumeric check
    ''' in MenuItem1.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        For LoopCounter = bytCntrIndex1 To bytCntrIndex1
            If LoopCounter = 1 Then
                Me.txtValues0.Text = Me.txtValues0.Text & strNV
            End If
            If LoopCounter = 2 Then
                Me.txtValues1.Text = Me.txtValues1.Text & strNV
            End If
            If LoopCounter = 3 Then
                Me.txtValues2.Text = Me.txtValues2.Text & strNV
            End If
        Next
    End Function

    ''' <summary>
    ''' Uses the same single-pass loop as NumDisplay to shorten only the target box by one character
    ''' through MidValBS. With no target set, nothing changes.
    ''' </summary>
    Private Sub ibacksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        Dim n As Integer


        For n = bytCntrIndex1 To bytCntrIndex1

            If n = 1 Then
                Me.txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If n = 2 Then
                Me.txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If n = 3 Then
                Me.txtValues2.Text = MidValBS(txtValues2.Text)
            End If
        Next


    End Sub


    ''' <summary>
    ''' The focus handlers aim the keypad at the box the user entered. The target is kept in a
    ''' field, so it stays on the last box entered when a keypad button is tapped afterwards.
    ''' </summary>
    Private Sub txtValues0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1

    End Sub

    Private Sub txtValues1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 2

    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 3

    End Sub

    ''' <summary>
    ''' Drops the last character by taking the first Len - 1 characters, so "24.5" becomes "24.".
    ''' Trim is used only for the test. A box holding only spaces skips the assignment, and the
    ''' function then returns Nothing, which leaves the box empty.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    ''' <summary>
    ''' Clicking the box aims the keypad at it, as focusing does. The character check reruns on
    ''' whatever KeyAscii the last key press left, and it can only zero that field; the box's text
    ''' is not touched here.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        Dim strValid As String
        flgip = 1
        bytCntrIndex1 = 1
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Codes 1 to 26, which include backspace (8) and the Ctrl combinations, skip the check so
    ''' editing keys keep working. Escape (27) and every other character not in the list are zeroed,
    ''' and setting Handled then discards the key. For example, "a" (97) is not in the list and is
    ''' dropped, while "7" (55) is found and passes. A minus sign is accepted anywhere, so text like
    ''' 1-2 is left for IsNumeric to reject.
    ''' </summary>
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        KeyAscii = Asc(e.KeyChar)
        Dim strValid As String
        bytCntrIndex1 = 1
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)

    End Sub

    ''' <summary>
    ''' Any text change, whether typed or set by code, moves the keypad target to box 2. The check
    ''' on the shared KeyAscii changes only that field and never the box's text.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        Dim strValid As String
        flgip = 2
        bytCntrIndex1 = 2
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does the same as the txtValues1 handler, for box 3. This box also has the KeyPress filter
    ''' below, which runs before this handler when a typed character lands.
    ''' </summary>
    Private Sub txtValues2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        Dim strValid As String
        flgip = 3
        bytCntrIndex1 = 3
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same filter as txtValues0's KeyPress. It writes the shared KeyAscii that the
    ''' TextChanged handler above then sees once an accepted character reaches the box.
    ''' </summary>
    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        KeyAscii = Asc(e.KeyChar)

        Dim strValid As String
        bytCntrIndex1 = 3
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        ' Clearing fires TextChanged on txtValues1 and txtValues2 when they held text, which moves
        ' the keypad target to box 2 or 3, so the target is put back afterwards. The combo
        ' selections are kept, so picking the same model again does not refill the mileage.
        Dim bytKeep As Byte = bytCntrIndex1
        Me.txtValues0.Text = ""
        Me.txtValues1.Text = ""
        Me.txtValues2.Text = ""
        ' The result box is cleared too, so no earlier cost is left showing beside empty inputs.
        Me.txtValOP0.Text = ""
        bytCntrIndex1 = bytKeep

    End Sub


    ''' <summary>
    ''' Mirrors the picked model's index onto ComboBox1 and copies that combo's text, the mileage,
    ''' into the miles-per-gallon box. For example, the third model (index 2) selects "24.50".
    ''' </summary>
    Private Sub cboval0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval0.SelectedIndexChanged
        Me.ComboBox1.SelectedIndex = Me.cboval0.SelectedIndex
        Me.txtValues0.Text = Me.ComboBox1.Text
    End Sub

    ''' <summary>
    ''' The second model list feeds the same miles-per-gallon box through ComboBox2, so whichever
    ''' list was picked last decides the value. Index 0 here gives "28.00".
    ''' </summary>
    Private Sub cboval1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboval1.SelectedIndexChanged
        Me.ComboBox2.SelectedIndex = Me.cboval1.SelectedIndex
        Me.txtValues0.Text = Me.ComboBox2.Text

    End Sub


    Private Sub TabPage1_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    ''' <summary>
    ''' Sets flgHelp and shows the shared help form. Show does not block, so this form stays usable
    ''' while the help form is open.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        flgHelp = 1
        hp.Show()

    End Sub

    ''' <summary>
    ''' Leaving Cancel False lets the form close whenever it is asked to.
    ''' </summary>
    Private Sub frmAuto3_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = False
    End Sub
End Class
