' Works out a wind's components across and along a highway heading, which side the wind comes
' from, and whether it counts as gain or loss. Heading, wind direction and speed go into three
' input boxes. They can be typed, with txtValues0 and txtValues2 dropping characters other than
' digits, '.' and '-', or entered on a picture-button keypad built in the constructor. The keypad
' writes into the box numbered by bytCntrIndex1, which the input boxes' event handlers set.
' MenuItem1 fills four output boxes and moves TabControl1 to its second page, and MenuItem3 clears
' every box.
Imports CommonEngFunc

Public Class frmAuto1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Lays out the keypad in one row at y = 250, with buttons 17 by 20 pixels and 18 apart:
        ' ibut1 at x = 0 through ibut9 at 144, then ibut0 at 162 and the decimal at 180. Digit
        ' button n uses IList1 images 2n and 2n+1 as its normal and pressed faces, so ibut0 takes
        ' 0 and 1.
        ibut0 = New PictureButton
        ibut0.Parent = Me
        ibut0.Bounds = New Rectangle(162, 250, 17, 20)
        ibut0.ForeColor = Color.Black
        ibut0.BackgroundImage = IList1.Images(0)
        ibut0.PressedImage() = IList1.Images(1)

        ibut1 = New PictureButton
        ibut1.Parent = Me
        ibut1.Bounds = New Rectangle(0, 250, 17, 20)
        ibut1.ForeColor = Color.Black
        ibut1.BackgroundImage = IList1.Images(2)
        ibut1.PressedImage() = IList1.Images(3)

        ibut2 = New PictureButton
        ibut2.Parent = Me
        ibut2.Bounds = New Rectangle(18, 250, 17, 20)
        ibut2.ForeColor = Color.Black
        ibut2.BackgroundImage = IList1.Images(4)
        ibut2.PressedImage() = IList1.Images(5)

        ibut3 = New PictureButton
        ibut3.Parent = Me
        ibut3.Bounds = New Rectangle(36, 250, 17, 20)

        ibut3.ForeColor = Color.Black
        ibut3.BackgroundImage = IList1.Images(6)
        ibut3.PressedImage() = IList1.Images(7)

        ibut4 = New PictureButton
        ibut4.Parent = Me
        ibut4.Bounds = New Rectangle(54, 250, 17, 20)
        ibut4.ForeColor = Color.Black
        ibut4.BackgroundImage = IList1.Images(8)
        ibut4.PressedImage() = IList1.Images(9)

        ibut5 = New PictureButton
        ibut5.Parent = Me
        ibut5.Bounds = New Rectangle(72, 250, 17, 20)
        ibut5.ForeColor = Color.Black
        ibut5.BackgroundImage = IList1.Images(10)
        ibut5.PressedImage() = IList1.Images(11)

        ibut6 = New PictureButton
        ibut6.Parent = Me
        ibut6.Bounds = New Rectangle(90, 250, 17, 20)
        ibut6.ForeColor = Color.Black
        ibut6.BackgroundImage = IList1.Images(12)
        ibut6.PressedImage() = IList1.Images(13)

        ibut7 = New PictureButton
        ibut7.Parent = Me
        ibut7.Bounds = New Rectangle(108, 250, 17, 20)
        ibut7.ForeColor = Color.Black
        ibut7.BackgroundImage = IList1.Images(14)
        ibut7.PressedImage() = IList1.Images(15)

        ibut8 = New PictureButton
        ibut8.Parent = Me
        ibut8.Bounds = New Rectangle(126, 250, 17, 20)
        ibut8.ForeColor = Color.Black
        ibut8.BackgroundImage = IList1.Images(16)
        ibut8.PressedImage() = IList1.Images(17)

        ibut9 = New PictureButton
        ibut9.Parent = Me
        ibut9.Bounds = New Rectangle(144, 250, 17, 20)
        ibut9.ForeColor = Color.Black
        ibut9.BackgroundImage = IList1.Images(18)
        ibut9.PressedImage() = IList1.Images(19)

        ibutdec = New PictureButton
        ibutdec.Parent = Me
        ibutdec.Bounds = New Rectangle(180, 250, 17, 20)
        ibutdec.ForeColor = Color.Black
        ibutdec.BackgroundImage = IList1.Images(20)
        ibutdec.PressedImage() = IList1.Images(21)

        ' Backspace is wider (41) and takes its faces from IList2.
        ibacksp = New PictureButton
        ibacksp.Parent = Me
        ibacksp.Bounds = New Rectangle(198, 250, 41, 20)
        ibacksp.ForeColor = Color.Black
        ibacksp.BackgroundImage = IList2.Images(0)
        ibacksp.PressedImage() = IList2.Images(1)
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' DirDiff and WrappedDiff are Strings, so each computed Double is stored as text and read
        ' back through CDbl in the tests below.
        Dim DirDiff, WrappedDiff As String
        Dim WindSpeed As String
        Dim CWDir, CmpsDir As String


        CmpsDir = Me.txtValues0.Text
        CWDir = Me.txtValues1.Text
        WindSpeed = Me.txtValues2.Text

        ' Empty text, or text that is not a number, is rejected here before it reaches CDbl.
        If Not IsNumeric(CmpsDir) Or Not IsNumeric(CWDir) Or Not IsNumeric(WindSpeed) Then
            MsgBox("Highway heading, Wind direction and Speed are required")
            Return
        End If

        ' 0.0174 scales the degree difference to radians for Sin and Cos, and Abs and Round give
        ' whole non-negative values. Heading 0, wind 90 and speed 20 give 20 here and about 0.1,
        ' rounded to 0, on the next line.
        Me.txtValOP1.Text = System.Math.Round(System.Math.Abs(CDbl(WindSpeed) * System.Math.Sin(0.0174 * System.Math.Abs(CDbl(CWDir) - CDbl(CmpsDir)))))
        Me.txtValOP3.Text = System.Math.Round(System.Math.Abs(CDbl(WindSpeed) * System.Math.Cos(0.0174 * System.Math.Abs(CDbl(CWDir) - CDbl(CmpsDir)))))

        ' DirDiff is not wrapped, but gain and loss below are symmetric about 180, so 340 and 20
        ' give the same answer. WrappedDiff is wrapped into -180 to 180: heading 350 and wind 10
        ' give 20, not -340.
        DirDiff = Math.Abs(CDbl(CWDir) - CDbl(CmpsDir))
        ' Mod binds tighter than the minus before it, so this is 180 - ((540 - d) Mod 360) with d
        ' = wind - heading. Heading 10 and wind 350 give d = 340, then 200 Mod 360 = 200 and 180 -
        ' 200 = -20, which is "left". Heading 0 and wind 90 give 450 Mod 360 = 90, which is
        ' "right".
        WrappedDiff = 180 - (540 - (CDbl(CWDir) - CDbl(CmpsDir))) Mod 360

        ' The side comes from the sign of the wrapped wind minus heading. A negative value is
        ' "left", a positive value below 180 is "right", and zero or 180 (head or tail wind) is
        ' "none".
        If CDbl(WrappedDiff) < 0 Then
            Me.txtValOP0.Text = "left"
        ElseIf CDbl(WrappedDiff) > 0 And CDbl(WrappedDiff) < 180 Then
            Me.txtValOP0.Text = "right"
        ElseIf CDbl(WrappedDiff) = 0 Then
            Me.txtValOP0.Text = "none"
        ElseIf CDbl(WrappedDiff) = 360 Then
            Me.txtValOP0.Text = "none"
        ElseIf CDbl(WrappedDiff) = 180 Then
            Me.txtValOP0.Text = "none"
        End If

        ' Differences from 90 up to and including 270 count as "gain".
        If CDbl(DirDiff) >= 90 And CDbl(DirDiff) <= 270 Then
            Me.txtValOP2.Text = "gain"
        ElseIf CDbl(DirDiff) < 90 Then
            Me.txtValOP2.Text = "loss"
        ElseIf CDbl(DirDiff) > 270 Then
            Me.txtValOP2.Text = "loss"
        End If
        ' The hint appears only when the calculation starts from the first page, and the tab moves
        ' to the second page either way.
        If Me.TabControl1.SelectedIndex = 0 Then MsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "EngCalc - Example Labs")
        Me.TabControl1.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Puts the full result into lblTitle as label, " = ", value, so it can be read in whole. An
    ''' empty output leaves the title as it was.
    ''' </summary>
    Private Sub txtValOP1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP1.GotFocus

        If Len(Me.txtValOP1.Text) > 0 Then
            Me.lblTitle.Text = Me.lblValO1.Text + " = " + Me.txtValOP1.Text
            Me.txtValOP1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same as above for txtValOP3, paired with lblValO2.
    ''' </summary>
    Private Sub txtValOP3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP3.GotFocus

        If Len(Me.txtValOP3.Text) > 0 Then
            Me.lblTitle.Text = Me.lblValO2.Text + " = " + Me.txtValOP3.Text
            Me.txtValOP3.Focus()
        End If

    End Sub

    Private Sub ibut1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut1.Click
        ' This function will display numbers 0-9 in the appropriate text
        'box and also insert the decimal.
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
    ''' Number of the input box the keypad writes into: 1 is txtValues0, 2 is txtValues1, 3 is
    ''' txtValues2. It starts at 0, and while it is 0 the keypad and backspace change nothing.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double

    ''' <summary>
    ''' The For loop runs once, with LoopCounter equal to bytCntrIndex1, so at most one box gets
    ''' strNV appended. Nothing is checked here: pressing '.' twice gives "1..", which the IsNumeric
    ''' test in MenuItem1 then rejects.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        For LoopCounter = bytCntrIndex1 To bytCntrIndex1
            If LoopCounter = 1 Then _
            Me.txtValues0.Text = Me.txtValues0.Text & strNV
            If LoopCounter = 2 Then _
            Me.txtValues1.Text = Me.txtValues1.Text & strNV
            If LoopCounter = 3 Then _
            Me.txtValues2.Text = Me.txtValues2.Text & strNV
        Next LoopCounter
    End Function

    ''' <summary>
    ''' Removes the last character from the target box, using the same single-pass loop as
    ''' NumDisplay.
    ''' </summary>
    Private Sub ibacksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        Dim _idx As Integer
        For _idx = bytCntrIndex1 To bytCntrIndex1
            If _idx = 1 Then _
            Me.txtValues0.Text = MidValBS(txtValues0.Text)
            If _idx = 2 Then _
            Me.txtValues1.Text = MidValBS(txtValues1.Text)
            If _idx = 3 Then _
            Me.txtValues2.Text = MidValBS(txtValues2.Text)
        Next _idx
    End Sub

    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1
    End Sub

    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 2
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 3
    End Sub

    ''' <summary>
    ''' "12.5" becomes "12.". Trim is used only in the test, so for empty or all-space text the
    ''' result is never assigned and the function returns Nothing.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        '--------------------------------------------------------
        'Purpose     :  Back Space key puts to the textbox
        '--------------------------------------------------------

        If Len(Trim(strTxtVal)) > 0 Then _
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)

    End Function

    ''' <summary>
    ''' KeyAscii holds the code of the last key pressed in txtValues0 or txtValues2, and all the
    ''' checks below share it. flgip takes the same box number as bytCntrIndex1.
    ''' </summary>
    Dim flgip As Integer
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double


    ''' <summary>
    ''' Tapping the first box makes it the keypad target. The check below acts only on the stored
    ''' KeyAscii.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        '--------------------------------------------------------
        'Purpose     :  To validate the KeyAscii and check if its
        '               0-9, - , .
        '--------------------------------------------------------
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then _
                KeyAscii = 0
        End If

    End Sub

    ''' <summary>
    ''' A code above 26 that is not in strValid becomes 0, and e.Handled then drops the key. For
    ''' example, 'a' (97) is dropped and '-' (45) is kept. Codes of 26 and below, such as backspace
    ''' (8), always pass.
    ''' </summary>
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        '--------------------------------------------------------
        'Purpose     :  To validate the KeyAscii and check if its
        '               0-9, - , .
        '--------------------------------------------------------
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then _
                KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)

    End Sub

    ''' <summary>
    ''' Any change to this box, including one made by the keypad or by code, makes it the target.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        bytCntrIndex1 = 2
        Dim strValid As String
        strValid = "0123456789.-"
        '--------------------------------------------------------
        'Purpose     :  To validate the KeyAscii and check if its
        '               0-9, - , .
        '--------------------------------------------------------
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then _
                KeyAscii = 0
        End If

    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        '--------------------------------------------------------
        'Purpose     :  To validate the KeyAscii and check if its
        '               0-9, - , .
        '--------------------------------------------------------
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then _
                KeyAscii = 0
        End If

    End Sub

    ''' <summary>
    ''' Same filter as txtValues0_KeyPress, for the wind speed box.
    ''' </summary>
    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        '--------------------------------------------------------
        'Purpose     :  To validate the KeyAscii and check if its
        '               0-9, - , .
        '--------------------------------------------------------
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then _
                KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Clearing raises TextChanged on txtValues1 and txtValues2, which moves the keypad target,
        ' so the target is put back afterwards.
        Dim bytKeep As Byte = bytCntrIndex1
        ' txtValues0 has no TextChanged handler, so clearing it leaves the target unchanged.
        Me.txtValues0.Text = ""
        Me.txtValues1.Text = ""
        Me.txtValues2.Text = ""
        Me.txtValOP0.Text = ""
        Me.txtValOP1.Text = ""
        Me.txtValOP2.Text = ""
        Me.txtValOP3.Text = ""
        bytCntrIndex1 = bytKeep
    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    ''' <summary>
    ''' flgHelp is a String, so the 0 and 1 it receives are stored as text. hp is created once with
    ''' this form, so each Show uses the same instance.
    ''' </summary>
    Dim flgHelp As String = 0
    Dim hp As New frmHelp
    Dim Vwire As String

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flgHelp = 1
        hp.Show()
    End Sub

    ''' <summary>
    ''' Cancel is set to False, so the close goes ahead.
    ''' </summary>
    Private Sub frmAuto1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = False
    End Sub

End Class
