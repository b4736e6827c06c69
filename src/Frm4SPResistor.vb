''' <summary>
''' A Windows Forms resistor calculator with two tab pages. On TabPage1 each entered resistance adds
''' to a running series total and to a running parallel equivalent. On TabPage3, given one resistor
''' and the wanted parallel total, it works out the second resistor. An on-screen keypad, built in
''' the constructor, writes into whichever entry box bytCntrIndex1 names, and the focus, click, key
''' and text-change handlers set that index. The parallel running state in ResCount and RecipSum
''' lasts across Calculate clicks on TabPage1 until its Clear button resets it.
''' </summary>
Public Class frm4SPResistor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Names the box that the keypad and backspace edit: 1 is txtValues0, 2 is txtValuesN0 and 3 is
    ''' txtValuesN1. It starts at 0, so keypad presses change nothing until a box has been chosen.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    ''' <summary>
    ''' Holds the last key code taken in a KeyPress handler. The filter checks in the click and
    ''' text-change handlers read it as well.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim flgip As Integer
    Dim ResCount As Double
    Dim RecipSum As Double
    Dim I As Integer
    Dim flgHelp As String = 0
    ''' <summary>
    ''' One help form is made with this calculator form, and every Show call reuses that same
    ''' instance.
    ''' </summary>
    Dim hp As New frmHelp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These buttons are made in code after InitializeComponent, because they take their images
        ' from the image lists that it sets up.
        butcalc = New PictureButton
        butcalc.Parent = TabPage1



        ' Calculate sits at x 42 and Clear at x 118. TabPage3 gets its own pair at the same bounds
        ' with the same images, so both pages look alike.
        butcalc.Bounds = New System.Drawing.Rectangle(42, 192, 64, 20)
        butcalc.ForeColor = System.Drawing.Color.Black
        butcalc.BackgroundImage = Me.IList3.Images(0)
        butcalc.PressedImage = Me.IList3.Images(1)

        butclear = New PictureButton
        butclear.Parent = TabPage1
        butclear.Bounds = New System.Drawing.Rectangle(118, 192, 64, 20)
        butclear.ForeColor = System.Drawing.Color.Black
        butclear.BackgroundImage = Me.IList3.Images(2)
        butclear.PressedImage = Me.IList3.Images(3)

        butcalc1 = New PictureButton
        butcalc1.Parent = TabPage3
        butcalc1.Bounds = New System.Drawing.Rectangle(42, 192, 64, 20)
        butcalc1.ForeColor = System.Drawing.Color.Black
        butcalc1.BackgroundImage = Me.IList3.Images(0)
        butcalc1.PressedImage = Me.IList3.Images(1)

        butclear1 = New PictureButton
        butclear1.Parent = TabPage3
        butclear1.Bounds = New System.Drawing.Rectangle(118, 192, 64, 20)

        butclear1.ForeColor = System.Drawing.Color.Black
        butclear1.BackgroundImage = Me.IList3.Images(2)
        butclear1.PressedImage = Me.IList3.Images(3)


        ' The keypad is one row at y 250, with keys 17 wide on an 18-pixel step: digits 1 to 9
        ' from x 0 to 144, then 0 at 162 and the point at 180. Each key takes an even IList1 index
        ' for its normal image and the next odd index for its pressed image.
        ibut0 = New PictureButton
        ibut0.Parent = Me
        ibut0.Bounds = New System.Drawing.Rectangle(162, 250, 17, 20)
        ibut0.ForeColor = System.Drawing.Color.Black
        ibut0.BackgroundImage = Me.IList1.Images(0)
        ibut0.PressedImage = Me.IList1.Images(1)


        ibut1 = New PictureButton
        ibut1.Parent = Me
        ibut1.Bounds = New System.Drawing.Rectangle(0, 250, 17, 20)
        ibut1.ForeColor = System.Drawing.Color.Black
        ibut1.BackgroundImage = Me.IList1.Images(2)
        ibut1.PressedImage = Me.IList1.Images(3)

        ibut2 = New PictureButton
        ibut2.Parent = Me
        ibut2.Bounds = New System.Drawing.Rectangle(18, 250, 17, 20)
        ibut2.ForeColor = System.Drawing.Color.Black
        ibut2.BackgroundImage = Me.IList1.Images(4)
        ibut2.PressedImage = Me.IList1.Images(5)

        ibut3 = New PictureButton
        ibut3.Parent = Me
        ibut3.Bounds = New System.Drawing.Rectangle(36, 250, 17, 20)
        ibut3.ForeColor = System.Drawing.Color.Black
        ibut3.BackgroundImage = Me.IList1.Images(6)
        ibut3.PressedImage = Me.IList1.Images(7)

        ibut4 = New PictureButton
        ibut4.Parent = Me
        ibut4.Bounds = New System.Drawing.Rectangle(54, 250, 17, 20)
        ibut4.ForeColor = System.Drawing.Color.Black
        ibut4.BackgroundImage = Me.IList1.Images(8)
        ibut4.PressedImage = Me.IList1.Images(9)

        ibut5 = New PictureButton
        ibut5.Parent = Me
        ibut5.Bounds = New System.Drawing.Rectangle(72, 250, 17, 20)
        ibut5.ForeColor = System.Drawing.Color.Black
        ibut5.BackgroundImage = Me.IList1.Images(10)
        ibut5.PressedImage = Me.IList1.Images(11)

        ibut6 = New PictureButton
        ibut6.Parent = Me
        ibut6.Bounds = New System.Drawing.Rectangle(90, 250, 17, 20)
        ibut6.ForeColor = System.Drawing.Color.Black
        ibut6.BackgroundImage = Me.IList1.Images(12)
        ibut6.PressedImage = Me.IList1.Images(13)

        ibut7 = New PictureButton
        ibut7.Parent = Me
        ibut7.Bounds = New System.Drawing.Rectangle(108, 250, 17, 20)
        ibut7.ForeColor = System.Drawing.Color.Black
        ibut7.BackgroundImage = Me.IList1.Images(14)
        ibut7.PressedImage = Me.IList1.Images(15)

        ibut8 = New PictureButton
        ibut8.Parent = Me
        ibut8.Bounds = New System.Drawing.Rectangle(126, 250, 17, 20)
        ibut8.ForeColor = System.Drawing.Color.Black
        ibut8.BackgroundImage = Me.IList1.Images(16)
        ibut8.PressedImage = Me.IList1.Images(17)

        ibut9 = New PictureButton
        ibut9.Parent = Me
        ibut9.Bounds = New System.Drawing.Rectangle(144, 250, 17, 20)
        ibut9.ForeColor = System.Drawing.Color.Black
        ibut9.BackgroundImage = Me.IList1.Images(18)
        ibut9.PressedImage = Me.IList1.Images(19)

        ibutdec = New PictureButton
        ibutdec.Parent = Me
        ibutdec.Bounds = New System.Drawing.Rectangle(180, 250, 17, 20)
        ibutdec.ForeColor = System.Drawing.Color.Black
        ibutdec.BackgroundImage = Me.IList1.Images(20)
        ibutdec.PressedImage = Me.IList1.Images(21)

        ' Backspace ends the row at x 198. It is 41 wide, so it reaches x 239, and it uses IList2
        ' instead of IList1.
        ibacksp = New PictureButton
        ibacksp.Parent = Me
        ibacksp.Bounds = New System.Drawing.Rectangle(198, 250, 41, 20)
        ibacksp.ForeColor = System.Drawing.Color.Black
        ibacksp.BackgroundImage = Me.IList2.Images(0)
        ibacksp.PressedImage = Me.IList2.Images(1)

    End Sub


    Private Sub frm4SPResistor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Each digit handler, and the decimal-point handler, passes its one character to NumDisplay.
    ''' The character is appended to the end of the text and not inserted at the caret.
    ''' </summary>
    Private Sub ibut1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut1.Click
        NumDisplay("1")

    End Sub


    Private Sub ibut2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut2.Click
        NumDisplay("2")


    End Sub

    Private Sub ibut3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut3.Click
        NumDisplay("3")


    End Sub

    Private Sub ibut4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut4.Click
        NumDisplay("4")


    End Sub

    Private Sub ibut5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut5.Click
        NumDisplay("5")


    End Sub

    Private Sub ibut6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut6.Click
        NumDisplay("6")

    End Sub

    Private Sub ibut7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut7.Click
        NumDisplay("7")

    End Sub

    Private Sub ibut8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut8.Click
        NumDisplay("8")

    End Sub

    Private Sub ibut9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut9.Click
        NumDisplay("9")

    End Sub

    Private Sub ibut0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibut0.Click
        NumDisplay("0")

    End Sub

    Private Sub ibutdec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibutdec.Click
        NumDisplay(".")

    End Sub


    Private Function NumDisplay(ByVal strNV As String)
        For I = bytCntrIndex1 To bytCntrIndex1 'window no.
            If I = 1 Then

                txtValues0.Text = txtValues0.Text & strNV

            End If

            If I = 2 Then
                txtValuesN0.Text = txtValuesN0.Text & strNV

            End If
            If I = 3 Then
                txtValuesN1.Text = txtValuesN1.Text & strNV
            End If

        Next I
    End Function

    Private Sub ibacksp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        Dim I As Integer
        For I = bytCntrIndex1 To bytCntrIndex1


            If I = 1 Then

                ' Each branch drops the last character of the targeted box, in the same way that
                ' NumDisplay adds one.
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If


            If I = 2 Then

                txtValuesN0.Text = MidValBS(txtValuesN0.Text)

            End If
            If I = 3 Then

                txtValuesN1.Text = MidValBS(txtValuesN1.Text)

            End If

        Next I

    End Sub


    ''' <summary>
    ''' Moving focus into a box makes it the keypad target, so keypad presses and backspace go where
    ''' the user last clicked or tabbed.
    ''' </summary>
    Private Sub txtValues0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1

    End Sub

    Private Sub txtValuesN0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValuesN0.GotFocus
        bytCntrIndex1 = 2
    End Sub

    Private Sub txtValuesN1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValuesN1.GotFocus
        bytCntrIndex1 = 3
    End Sub

    'For backspace (trimming from right)
    Private Function MidValBS(ByVal strTxtVal As String) As String
        ' For example, "120" becomes "12". The test uses trimmed text, so when the text is empty
        ' or only spaces no value is assigned and the function returns Nothing.
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function


    ''' <summary>
    ''' Clicking the box sets it as target again even while it already has focus, when GotFocus
    ''' would not fire a second time.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1

        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If

    End Sub

    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        ' The typed character is turned into its code. Codes 1 to 26 are control keys such as
        ' backspace (8), and they pass unchecked. Any other code must appear in strValid,
        ' otherwise it is set to 0. For example, "a" (97) is not found and is dropped, while "-"
        ' is kept. Setting e.Handled to True stops the box from taking the character.
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 1
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    ''' <summary>
    ''' Any change to the text, whether typed or from the keypad, makes this box the target.
    ''' </summary>
    Private Sub txtValuesN0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN0.TextChanged
        flgip = 2
        bytCntrIndex1 = 2
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValuesN1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValuesN1.TextChanged
        flgip = 3
        bytCntrIndex1 = 3
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same filter as txtValues0_KeyPress, and it also makes txtValuesN1 the target.
    ''' </summary>
    Private Sub txtValuesN1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValuesN1.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 3
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)

    End Sub

    ''' <summary>
    ''' Empties the entry, series and parallel boxes of TabPage1.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
    End Sub

    Private Sub butcalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcalc.Click
        ' The totals that are read back with Val are written with a decimal point, whatever the
        ' locale, because Val stops at a comma.
        txtValues1.Text = (Val(txtValues1.Text) + Val(txtValues0.Text)).ToString(Globalization.CultureInfo.InvariantCulture)

        ' ResCount counts the resistors added since the last clear. The first one starts the
        ' reciprocal sum instead of adding to it.
        ResCount += 1
        If ResCount = 1 Then
            txtValues2.Text = Val(txtValues0.Text).ToString(Globalization.CultureInfo.InvariantCulture)
            ' RecipSum holds the running sum of 1/R. It is read back from the box just written, so
            ' it matches what is shown.
            RecipSum = 1 / Val(txtValues2.Text)
        Else
            Dim NewRecipSum As Double
            ' The new resistor's reciprocal is added to the stored sum. For example, after 100 the
            ' sum is 0.01, and entering 300 adds 0.003333 to make 0.013333.
            NewRecipSum = RecipSum + 1 / Val(txtValues0.Text)
            RecipSum = Val(NewRecipSum)
            ' The parallel equivalent is the reciprocal of the sum. In the example above it is 1 /
            ' 0.013333 = 75, while the series box shows 100 + 300 = 400.
            txtValues2.Text = 1 / NewRecipSum
        End If

    End Sub

    ''' <summary>
    ''' ResCount and RecipSum must be reset with the boxes. Otherwise the next entry would be folded
    ''' into the old parallel sum.
    ''' </summary>
    Private Sub butclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butclear.Click
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        ResCount = 0
        RecipSum = 0
    End Sub

    ''' <summary>
    ''' Solves 1/RTotal = 1/R1 + 1/R2 for the missing resistor, giving R2 = R1·RTotal/(R1−RTotal).
    ''' For example, R1 = 30 and RTotal = 20 give 600 / 10 = 60, and 1/30 + 1/60 = 1/20 confirms it.
    ''' </summary>
    Private Sub butcalc1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcalc1.Click
        Dim R1 As Double
        Dim RTotal As Double
        ' These are implicit String to Double conversions, not Val, so empty or non-numeric text
        ' is refused first instead of reading as 0.
        If Not IsNumeric(txtValuesN0.Text) Or Not IsNumeric(txtValuesN1.Text) Then
            ' When either box fails the check, the message is shown and txtValuesN2 keeps its
            ' earlier value.
            MsgBox("Enter the values")
            Exit Sub
        End If
        R1 = txtValuesN0.Text
        RTotal = txtValuesN1.Text
        ' If R1 equals RTotal the divisor is 0 and the Double result is infinite. If RTotal is
        ' larger than R1 the result is negative.
        txtValuesN2.Text = R1 * RTotal / (R1 - RTotal)
    End Sub

    Private Sub butclear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butclear1.Click
        ' Clearing raises TextChanged on txtValuesN0 and txtValuesN1, which moves the keypad
        ' target, so the target is put back afterwards.
        Dim bytKeep As Byte = bytCntrIndex1
        txtValuesN0.Text = ""
        txtValuesN1.Text = ""
        txtValuesN2.Text = ""
        bytCntrIndex1 = bytKeep
    End Sub

    ''' <summary>
    ''' When this result box gets focus and holds text, the result is copied into Label1 as "caption
    ''' = value". An empty box leaves Label1 unchanged.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        If Len(txtValues1.Text) > 0 Then
            Label1.Text = lblValues2.Text & " = " & txtValues1.Text
            txtValues1.Focus()
        End If
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        If Len(txtValues2.Text) > 0 Then
            Label1.Text = lblValues3.Text & " = " & txtValues2.Text
            txtValues2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Works like the TabPage1 result boxes, but writes "caption = value" into lblTitle.
    ''' </summary>
    Private Sub txtValuesN2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValuesN2.GotFocus
        If Len(txtValuesN2.Text) > 0 Then
            lblTitle.Text = lblValuesN3.Text & " = " & txtValuesN2.Text
            txtValuesN2.Focus()
        End If

    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    Private Sub cmdNumPad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Sets flgHelp and shows the single shared help form held in hp.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flgHelp = 1
        hp.Show()
    End Sub

    Private Sub frm4SPResistor_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Setting Cancel to False lets the form close with nothing to confirm first.
        e.Cancel = False
    End Sub

End Class
