' Converts a chosen scale and two typed numbers into two results: a combo box supplies a scale
' denominator, and two text boxes supply a fraction and a length in feet. An on-screen keypad of
' PictureButtons, built in the constructor, appends characters to whichever input box
' bytCntrIndex1 names. Focus, click, key-press and text-change handlers set that index, so the
' keypad writes into the input last touched. MenuItem1 checks the inputs, writes both rounded
' results and switches to the second tab. MenuItem3 clears every box while keeping the keypad
' target.
Imports System.ComponentModel

Public Class frmAuto2
    Inherits System.Windows.Forms.Form
    Dim ScaleIndex As String
    ''' <summary>
    ''' Keypad target shared by NumDisplay and ibacksp_Click: 1 is txtValues0 and 2 is txtValues1.
    ''' Any other value, including the initial 0, matches neither branch, so keypad presses do
    ''' nothing until an input has been touched.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    ''' <summary>
    ''' KeyAscii holds the code of the last key pressed, and the input handlers share it; 0 marks a
    ''' rejected key.
    ''' </summary>
    Dim Iput1, KeyAscii As Double
    Dim piMenuLeft, piMenuTop As Double
    Dim flgip As Integer
    Dim flgHelp As String = 0
    ''' <summary>
    ''' A single help form is created with this form, and MenuItem4_Click shows that same instance
    ''' each time.
    ''' </summary>
    Dim hp As New frmHelp

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' The buttons are built after InitializeComponent because their images come from the
        ' designer's IList1 and IList2. Each button takes a pair of images, normal then pressed.
        ' Digit n uses IList1 images 2n and 2n+1, so ibut1 uses 2 and 3.
        Me.ibut0 = New PictureButton
        Me.ibut0.Parent = Me
        Me.ibut0.Bounds = New System.Drawing.Rectangle(162, 250, 17, 20)
        Me.ibut0.ForeColor = System.Drawing.Color.Black
        ' ibut0 uses the first image pair, but it sits at x 162, to the right of ibut9. The row
        ' steps 18 pixels: digit d (1–9) is at x = 18 × (d − 1).
        Me.ibut0.BackgroundImage = IList1.Images(0)
        Me.ibut0.PressedImage = IList1.Images(1)
        Me.ibut1 = New PictureButton
        Me.ibut1.Parent = Me
        Me.ibut1.Bounds = New System.Drawing.Rectangle(0, 250, 17, 20)
        Me.ibut1.ForeColor = System.Drawing.Color.Black
        Me.ibut1.BackgroundImage = IList1.Images(2)
        Me.ibut1.PressedImage = IList1.Images(3)
        Me.ibut2 = New PictureButton
        Me.ibut2.Parent = Me
        Me.ibut2.Bounds = New System.Drawing.Rectangle(18, 250, 17, 20)
        Me.ibut2.ForeColor = System.Drawing.Color.Black
        Me.ibut2.BackgroundImage = IList1.Images(4)
        Me.ibut2.PressedImage = IList1.Images(5)
        Me.ibut3 = New PictureButton
        Me.ibut3.Parent = Me
        Me.ibut3.Bounds = New System.Drawing.Rectangle(36, 250, 17, 20)
        Me.ibut3.ForeColor = System.Drawing.Color.Black
        Me.ibut3.BackgroundImage = IList1.Images(6)
        Me.ibut3.PressedImage = IList1.Images(7)
        Me.ibut4 = New PictureButton
        Me.ibut4.Parent = Me
        Me.ibut4.Bounds = New System.Drawing.Rectangle(54, 250, 17, 20)
        Me.ibut4.ForeColor = System.Drawing.Color.Black
        Me.ibut4.BackgroundImage = IList1.Images(8)
        Me.ibut4.PressedImage = IList1.Images(9)
        Me.ibut5 = New PictureButton
        Me.ibut5.Parent = Me
        Me.ibut5.Bounds = New System.Drawing.Rectangle(72, 250, 17, 20)
        Me.ibut5.ForeColor = System.Drawing.Color.Black
        Me.ibut5.BackgroundImage = IList1.Images(10)
        Me.ibut5.PressedImage = IList1.Images(11)
        Me.ibut6 = New PictureButton
        Me.ibut6.Parent = Me
        Me.ibut6.Bounds = New System.Drawing.Rectangle(90, 250, 17, 20)
        Me.ibut6.ForeColor = System.Drawing.Color.Black
        Me.ibut6.BackgroundImage = IList1.Images(12)
        Me.ibut6.PressedImage = IList1.Images(13)
        Me.ibut7 = New PictureButton
        Me.ibut7.Parent = Me
        Me.ibut7.Bounds = New System.Drawing.Rectangle(108, 250, 17, 20)
        Me.ibut7.ForeColor = System.Drawing.Color.Black
        Me.ibut7.BackgroundImage = IList1.Images(14)
        Me.ibut7.PressedImage = IList1.Images(15)
        Me.ibut8 = New PictureButton
        Me.ibut8.Parent = Me
        Me.ibut8.Bounds = New System.Drawing.Rectangle(126, 250, 17, 20)
        Me.ibut8.ForeColor = System.Drawing.Color.Black
        Me.ibut8.BackgroundImage = IList1.Images(16)
        Me.ibut8.PressedImage = IList1.Images(17)
        Me.ibut9 = New PictureButton
        Me.ibut9.Parent = Me
        Me.ibut9.Bounds = New System.Drawing.Rectangle(144, 250, 17, 20)
        Me.ibut9.ForeColor = System.Drawing.Color.Black
        Me.ibut9.BackgroundImage = IList1.Images(18)
        Me.ibut9.PressedImage = IList1.Images(19)
        Me.ibutdec = New PictureButton
        Me.ibutdec.Parent = Me
        Me.ibutdec.Bounds = New System.Drawing.Rectangle(180, 250, 17, 20)
        Me.ibutdec.ForeColor = System.Drawing.Color.Black
        Me.ibutdec.BackgroundImage = IList1.Images(20)
        Me.ibutdec.PressedImage = IList1.Images(21)
        Me.ibacksp = New PictureButton
        Me.ibacksp.Parent = Me
        ' Backspace is 41 pixels wide and takes its images from IList2 rather than IList1.
        Me.ibacksp.Bounds = New System.Drawing.Rectangle(198, 250, 41, 20)
        Me.ibacksp.ForeColor = System.Drawing.Color.Black
        Me.ibacksp.BackgroundImage = IList2.Images(0)
        Me.ibacksp.PressedImage = IList2.Images(1)
    End Sub

    Private Sub frmAuto2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order of the items matters: MenuItem1_Click maps each list index to a denominator.
        ' For example, "Slot HO" at index 11 gives 87.1. Inserting or reordering items means
        ' changing the Select Case as well.
        cboval0.Items.Add("Eighth")
        cboval0.Items.Add("Large")
        cboval0.Items.Add("Mid")
        cboval0.Items.Add("Plastic 24")
        cboval0.Items.Add("Plastic 25")
        cboval0.Items.Add("Plastic 32")
        cboval0.Items.Add("Slot 32")
        cboval0.Items.Add("Small")
        cboval0.Items.Add("Diecast 50")
        cboval0.Items.Add("Slot 64")
        cboval0.Items.Add("Diecast 72")
        cboval0.Items.Add("Slot HO")
        cboval0.Items.Add("Other")
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' SelectedIndex is stored as a string, and the cases below compare it numerically. Index
        ' -1, when nothing is selected, matches no case and leaves ScaleDenom unset; the check
        ' below refuses that.
        ScaleIndex = cboval0.SelectedIndex
        ' The numeric literals are stored as text, and CDbl turns them back into numbers later.
        Dim ScaleDenom As String
        Select Case ScaleIndex
            Case 0
                ScaleDenom = 8
            Case 1
                ScaleDenom = 12
            Case 2
                ScaleDenom = 18
            Case 3
                ScaleDenom = 24
            Case 4
                ScaleDenom = 25
            Case 5
                ScaleDenom = 32
            ' Index 5 (Plastic 32) and index 6 (Slot 32) both map to 32.
            Case 6
                ScaleDenom = 32
            Case 7
                ScaleDenom = 43
            Case 8
                ScaleDenom = 50
            Case 9
                ScaleDenom = 64
            Case 10
                ScaleDenom = 72
            Case 11
                ScaleDenom = 87.1
            ' "Other" maps to 1, so the fraction box alone sets the scale.
            Case 12
                ScaleDenom = 1

        End Select
        Dim ScaleFraction, LifeSizeFeet As String
        ScaleFraction = txtValues0.Text
        LifeSizeFeet = txtValues1.Text
        ' Empty fields, text that is not a number and a scale left unchosen (ScaleDenom unset)
        ' are refused here, before CDbl.
        If Not IsNumeric(ScaleFraction) Or Not IsNumeric(LifeSizeFeet) Or ScaleDenom = "" Then
            MsgBox("Enter the values")
        Else
            ' 63360 / 5280 is 12 inches per foot, so this is 12 / (fraction × ScaleDenom), rounded
            ' to hundredths. Example: fraction 0.25 with Other (ScaleDenom 1) gives 12 / 0.25 = 48,
            ' and fraction 1 with Plastic 24 gives 0.5.
            txtValOP0.Text = Math.Round(63360 / (CDbl(ScaleFraction) * CDbl(ScaleDenom)) / 5280, 2)
            ' The second result recomputes the unrounded first value and multiplies it by the
            ' feet, so rounding is applied only once. Example: 0.5 × 20 feet gives 10.
            txtValOP1.Text = Math.Round(63360 / (CDbl(ScaleFraction) * CDbl(ScaleDenom)) / 5280 * CDbl(LifeSizeFeet), 2)
            ' The hint appears only when the calculation is run from the first tab. After that,
            ' the switch to tab 1 suppresses it on later runs from the results tab.
            If TabControl1.SelectedIndex = 0 Then
                MsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", MsgBoxStyle.OKOnly Or MsgBoxStyle.DefaultButton1, "EngCalc - CYVELOR Tech")
            End If

            TabControl1.SelectedIndex = 1
        End If
    End Sub

    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        ' The label name and the full value are copied into lblTitle so that a value too long for
        ' the box can still be read. An empty box leaves the title as it is.
        If Len(txtValOP0.Text) > 0 Then
            lblTitle.Text = lblValO1.Text + " = " + txtValOP0.Text
            txtValOP0.Focus()
        End If
    End Sub

    Private Sub txtValOP1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP1.GotFocus
        If Len(txtValOP1.Text) > 0 Then
            lblTitle.Text = lblValO2.Text + " = " + txtValOP1.Text
            txtValOP1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each digit button passes only its character; NumDisplay decides which box receives it.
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
    ''' The loop runs exactly once, with LoopCounter equal to bytCntrIndex1. The character is
    ''' appended to the matching box. Nothing stops repeated points or signs here; IsNumeric in
    ''' MenuItem1_Click catches such text when the calculation runs.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        For LoopCounter = bytCntrIndex1 To bytCntrIndex1
            If LoopCounter = 1 Then txtValues0.Text += strNV
            If LoopCounter = 2 Then txtValues1.Text += strNV
        Next LoopCounter
    End Function

    Private Sub ibacksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        ' This is the same single-pass loop as NumDisplay. It replaces the target box's text with
        ' that text minus its last character.
        For I As Integer = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If I = 2 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
        Next I
    End Sub

    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1
    End Sub

    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 2
    End Sub

    ''' <summary>
    ''' Value 3 matches no branch in NumDisplay or ibacksp_Click, so keypad presses have no effect
    ''' while it is set.
    ''' </summary>
    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        bytCntrIndex1 = 3
    End Sub

    ''' <summary>
    ''' The function drops the last character, so "12.5" becomes "12.". For empty or all-space text
    ''' the If fails and the function returns Nothing. Assigning that to a TextBox's Text leaves it
    ''' empty.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        ' Clicking the box makes it the keypad target even if it already had focus, since GotFocus
        ' would not fire again.
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        ' Codes of 26 or below, such as backspace (8), always pass. Any other key must appear in
        ' strValid, or Handled is set and the key is discarded. Example: "a" (97) is dropped and
        ' "7" is kept. The minus sign is accepted anywhere in the text.
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub
    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        ' This runs on every text change, whether from typing, the keypad or clearing, so any
        ' change to txtValues1 makes it the keypad target.
        bytCntrIndex1 = 2
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        flgip = 3
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyAscii = Asc(e.KeyChar)
        ' Same filter as txtValues0_KeyPress, but it sets the target to 3.
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' The current target is saved before the boxes are cleared.
        Dim bytKeep As Byte = bytCntrIndex1
        txtValues0.Text = ""
        ' If txtValues1 held text, clearing it raises its TextChanged event. That sets
        ' bytCntrIndex1 to 2, so the keypad target is put back afterwards.
        txtValues1.Text = ""
        txtValOP0.Text = ""
        txtValOP1.Text = ""
        bytCntrIndex1 = bytKeep
    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flgHelp = 1
        hp.Show()
    End Sub

    Private Sub frmAuto2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Setting Cancel to False lets the form close whenever a close is requested.
        e.Cancel = False
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub
End Class
