' A four-box calculator form: picture buttons for the digits, the decimal point and backspace edit
' whichever box is the current target, kept in bytCntrIndex1 and moved by focus, clicks, key
' presses and text changes in the boxes. KeyPress handlers on boxes 1, 3 and 4 let through only
' digits, point, minus and control codes. The solve menu item reads GlVal to choose one of three
' solvers. Each solver counts the boxes that hold numbers, shows a message when the count is
' wrong, parses those boxes into the Iput fields and fills the blank boxes from fixed relations.
' The clear menu item empties the boxes but keeps the keypad target.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Public Class CalculatorForm
    Dim piLastX As String
    Dim piLastY As String
    ''' <summary>
    ''' Box number, 1 to 4, that the keypad and backspace act on. It starts at 0, and while it is 0
    ''' neither changes any box until a box gets focus, is clicked, is typed into or changes.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    ''' <summary>
    ''' Iput1 to Iput4 hold the parsed values of boxes 1 to 4 and the results the solvers compute,
    ''' and they keep their values between solves.
    ''' </summary>
    Dim Iput1 As Double
    ''' <summary>
    ''' Code of the last character seen by a KeyPress handler, set to 0 when that character is
    ''' rejected. The Click and TextChanged handlers recheck this same field.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim Iput2 As Double
    Dim z As Double
    Dim Iput3 As Double
    Dim Iput4 As Double
    Dim flgip As Integer
    Dim flag As Integer
    Dim flgHelp As String = 0

    Friend WithEvents ibut0 As PictureButton
    Public Sub New()
        MyBase.New()
        '
        'Required for windows forms support
        '
        InitializeComponent()

        ' The buttons sit in one row at y 250, each 17 by 20 pixels and 18 pixels right of the one
        ' before: ibut1 at x 0 up to ibut9 at 144, then ibut0 at 162, the point at 180 and
        ' backspace at 198.
        ibut0 = New PictureButton()
        ibut0.Parent = Me
        ibut0.Bounds = New Rectangle(162, 250, 17, 20)
        ibut0.ForeColor = Color.Black
        ibut0.BackgroundImage = IList1.Images(0)
        ibut0.PressedImage = IList1.Images(1)

        ' Digit n uses IList1 image 2n for its normal face and 2n+1 for its pressed face, so ibut7
        ' takes 14 and 15. ibut0 takes 0 and 1, and the point takes 20 and 21.
        ibut1 = New PictureButton()
        ibut1.Parent = Me
        ibut1.Bounds = New Rectangle(0, 250, 17, 20)
        ibut1.ForeColor = Color.Black
        ibut1.BackgroundImage = IList1.Images(2)
        ibut1.PressedImage = IList1.Images(3)

        ibut2 = New PictureButton()
        ibut2.Parent = Me
        ibut2.Bounds = New Rectangle(18, 250, 17, 20)
        ibut2.ForeColor = Color.Black
        ibut2.BackgroundImage = IList1.Images(4)
        ibut2.PressedImage = IList1.Images(5)

        ibut3 = New PictureButton()
        ibut3.Parent = Me
        ibut3.Bounds = New Rectangle(36, 250, 17, 20)
        ibut3.ForeColor = Color.Black
        ibut3.BackgroundImage = IList1.Images(6)
        ibut3.PressedImage = IList1.Images(7)

        ibut4 = New PictureButton()
        ibut4.Parent = Me
        ibut4.Bounds = New Rectangle(54, 250, 17, 20)
        ibut4.ForeColor = Color.Black
        ibut4.BackgroundImage = IList1.Images(8)
        ibut4.PressedImage = IList1.Images(9)

        ibut5 = New PictureButton()
        ibut5.Parent = Me
        ibut5.Bounds = New Rectangle(72, 250, 17, 20)
        ibut5.ForeColor = Color.Black
        ibut5.BackgroundImage = IList1.Images(10)
        ibut5.PressedImage = IList1.Images(11)

        ibut6 = New PictureButton()
        ibut6.Parent = Me
        ibut6.Bounds = New Rectangle(90, 250, 17, 20)
        ibut6.ForeColor = Color.Black
        ibut6.BackgroundImage = IList1.Images(12)
        ibut6.PressedImage = IList1.Images(13)

        ibut7 = New PictureButton()
        ibut7.Parent = Me
        ibut7.Bounds = New Rectangle(108, 250, 17, 20)
        ibut7.ForeColor = Color.Black
        ibut7.BackgroundImage = IList1.Images(14)
        ibut7.PressedImage = IList1.Images(15)

        ibut8 = New PictureButton()
        ibut8.Parent = Me
        ibut8.Bounds = New Rectangle(126, 250, 17, 20)
        ibut8.ForeColor = Color.Black
        ibut8.BackgroundImage = IList1.Images(16)
        ibut8.PressedImage = IList1.Images(17)

        ibut9 = New PictureButton()
        ibut9.Parent = Me
        ibut9.Bounds = New Rectangle(144, 250, 17, 20)
        ibut9.ForeColor = Color.Black
        ibut9.BackgroundImage = IList1.Images(18)
        ibut9.PressedImage = IList1.Images(19)

        ibutdec = New PictureButton()
        ibutdec.Parent = Me
        ibutdec.Bounds = New Rectangle(180, 250, 17, 20)
        ibutdec.ForeColor = Color.Black
        ibutdec.BackgroundImage = IList1.Images(20)
        ibutdec.PressedImage = IList1.Images(21)

        ' Backspace takes its two faces from IList2 and is 41 pixels wide, so it covers x 198 to
        ' 238.
        ibacksp = New PictureButton()
        ibacksp.Parent = Me
        ibacksp.Bounds = New Rectangle(198, 250, 41, 20)
        ibacksp.ForeColor = Color.Black
        ibacksp.BackgroundImage = IList2.Images(0)
        ibacksp.PressedImage = IList2.Images(1)
    End Sub

    ''' <summary>
    ''' Each keypad handler passes its character to NumDisplay, which appends it to the box named by
    ''' bytCntrIndex1.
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

    ''' <summary>
    ''' The point is appended like a digit, with no check for one already in the box. Text with two
    ''' points fails IsNumeric, so the solvers treat that box as blank.
    ''' </summary>
    Private Sub ibutdec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibutdec.Click
        NumDisplay(".")
    End Sub

    ''' <summary>
    ''' The loop runs once, with LoopCounter equal to bytCntrIndex1, and the matching If appends
    ''' strNV to that box. A target of 0 or outside 1 to 4 changes no box. An append to box 2, 3 or
    ''' 4 fires its TextChanged, which sets the target to that same box again.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        'strNV means number to display 

        For LoopCounter = bytCntrIndex1 To bytCntrIndex1

            If LoopCounter = 1 Then
                txtValues1.Text = txtValues1.Text & strNV
            End If

            If LoopCounter = 2 Then
                txtValues2.Text = txtValues2.Text & strNV
            End If

            If LoopCounter = 3 Then
                txtValues3.Text = txtValues3.Text & strNV
            End If
            If LoopCounter = 4 Then
                txtValues4.Text = txtValues4.Text & strNV
            End If
        Next LoopCounter

    End Function

    ''' <summary>
    ''' Backspace uses the same one-pass loop as NumDisplay and replaces the target box's text with
    ''' MidValBS of that text.
    ''' </summary>
    Private Sub ibacksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        Dim I As Integer


        For I = bytCntrIndex1 To bytCntrIndex1

            If I = 1 Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If

            If I = 2 Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
            If I = 3 Then
                txtValues3.Text = MidValBS(txtValues3.Text)
            End If
            If I = 4 Then
                txtValues4.Text = MidValBS(txtValues4.Text)
            End If


        Next I
    End Sub


    ''' <summary>
    ''' Each GotFocus handler points the keypad at the box that just received focus.
    ''' </summary>
    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus

        bytCntrIndex1 = 1
    End Sub

    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 2
    End Sub


    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 3
    End Sub

    Private Sub txtValues4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues4.GotFocus
        bytCntrIndex1 = 4
    End Sub

    ''' <summary>
    ''' Mid from position 1 with length minus one drops the last character, so "12.5" becomes "12.".
    ''' When the trimmed text is empty the result is never assigned, so the function returns Nothing
    ''' and the box ends up empty.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        '=== BS = Backspace button
        '=== Reduces the number of digits in text box by one
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    ''' <summary>
    ''' A click makes box 1 the keypad target even when it already has focus, a case where GotFocus
    ''' does not fire again. The KeyAscii check here only updates the shared field.
    ''' </summary>
    Private Sub txtValues1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.Click
        flgip = 1
        bytCntrIndex1 = 1
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If

    End Sub

    Private Sub txtValues1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues1.KeyPress
        ' Asc gives the character code. Codes up to 26, such as backspace (8) and Enter (13), skip
        ' the filter, and any other character that is not a digit, point or minus is set to 0.
        KeyAscii = Asc(e.KeyChar)

        bytCntrIndex1 = 1

        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        ' A Handled value of True drops the character, so 'a' (code 97) leaves the box unchanged
        ' while '7' goes in. Minus is accepted anywhere in the text, so "1-2" can be typed, and
        ' the solvers later treat it as blank because it fails IsNumeric.
        e.Handled = (KeyAscii = 0)


    End Sub


    ''' <summary>
    ''' Any change to box 2, whether typed, entered from the keypad or written by a solver, makes it
    ''' the keypad target and sets flgip to 2.
    ''' </summary>
    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 2
        bytCntrIndex1 = 2
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like box 2: any change to box 3 makes it the target.
    ''' </summary>
    Private Sub txtValues3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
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
    ''' This is the same filter as box 1, with box 3 as the target.
    ''' </summary>
    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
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
    ''' Any change to box 4 makes it the target.
    ''' </summary>
    Private Sub txtValues4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues4.TextChanged
        flgip = 4
        bytCntrIndex1 = 4
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the same filter as box 1, with box 4 as the target.
    ''' </summary>
    Private Sub txtValues4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues4.KeyPress
        KeyAscii = Asc(e.KeyChar)

        bytCntrIndex1 = 4
        Const strValid As String = "0123456789.-"
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then
                KeyAscii = 0
            End If
        End If
        e.Handled = (KeyAscii = 0)

    End Sub

    ''' <summary>
    ''' Solves the proportion box2 / box1 = box4 / box3 for the one blank box. The guards stop four
    ''' numbers, none, or exactly one. Two numbers pass the guards but match no formula branch and
    ''' reach the final Else, so the boxes stay unchanged and no message is shown.
    ''' </summary>
    Private Sub funcSolve1()

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You need only three inputs, please press clear and enter only three inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast three inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You need atleast three inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        End If

        ' Boxes that are blank or hold no number are skipped so CDbl never meets them. The Iput
        ' field of a skipped box keeps its old value, but each formula below reads only boxes that
        ' passed IsNumeric.
        If IsNumeric(txtValues1.Text) Then Iput1 = CDbl(Trim(txtValues1.Text))
        If IsNumeric(txtValues2.Text) Then Iput2 = CDbl(Trim(txtValues2.Text))
        If IsNumeric(txtValues3.Text) Then Iput3 = CDbl(Trim(txtValues3.Text))
        If IsNumeric(txtValues4.Text) Then Iput4 = CDbl(Trim(txtValues4.Text))
        ' Example: boxes 1 to 3 holding 2, 6 and 5 give box 4 = 6 / 2 * 5 = 15. A zero divisor
        ' gives Double infinity or NaN rather than an exception.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) Then
            Iput4 = Iput2 / Iput1 * Iput3
            txtValues4.Text = CStr(Iput4)
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = True Then
            Iput2 = Iput4 / Iput3 * Iput1
            txtValues2.Text = CStr(Iput2)
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues4.Text) = True Then
            Iput3 = Iput4 * Iput1 / Iput2
            txtValues3.Text = CStr(Iput3)

            Exit Sub
        ElseIf IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = True Then
            ' Dividing box 3 by box 4 first keeps the same proportion: box 2 = 6, box 3 = 5 and
            ' box 4 = 15 give box 1 = 6 * (5 / 15) = 2.
            Iput1 = Iput2 * (Iput3 / Iput4)
            txtValues1.Text = CStr(Iput1)

            Exit Sub
        Else : Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Solves box1 = box2 * box3 from any two of the first three boxes, and never reads or writes
    ''' box 4. The guards stop three, none or one number, so exactly two reach the parse, and each
    ''' of the three pairs has a branch.
    ''' </summary>
    Private Sub funcSolve2()

        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) Then
            MsgBox("You need only two inputs, please press clear and enter only two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = True Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        End If

        If IsNumeric(txtValues1.Text) Then Iput1 = CDbl(Trim(txtValues1.Text))
        If IsNumeric(txtValues2.Text) Then Iput2 = CDbl(Trim(txtValues2.Text))
        If IsNumeric(txtValues3.Text) Then Iput3 = CDbl(Trim(txtValues3.Text))
        ' Example: box 1 = 12 and box 2 = 4 give box 3 = 3, and box 1 = 12 with box 3 = 3 gives
        ' box 2 = 4.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) Then
            Iput3 = Iput1 / Iput2
            txtValues3.Text = CStr(Iput3)
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues3.Text) = True Then
            Iput2 = Iput1 / Iput3
            txtValues2.Text = CStr(Iput2)
            Exit Sub
        ElseIf IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = True Then
            Iput1 = Iput3 * Iput2
            txtValues1.Text = CStr(Iput1)
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Keeps box4 = box1 * box2 and box3 = box1 / box2, and fills the other two boxes from any two.
    ''' Each of the six possible pairs has its own branch below.
    ''' </summary>
    Private Sub funcSolve3()
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You need only two inputs, please press clear and enter only two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) = True Then
            MsgBox("You need atleast two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        End If

        ' The first chain stops only four, none or one number, so this chain stops each of the
        ' four three-number cases. After it, exactly two numeric boxes reach the formulas.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) = False Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = False And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) = False And IsNumeric(txtValues3.Text) And IsNumeric(txtValues4.Text) Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) And IsNumeric(txtValues3.Text) = False And IsNumeric(txtValues4.Text) Then
            MsgBox("You cannot have more than two inputs", MsgBoxStyle.Information, "EngCalc - CYVELOR Tech")
            Exit Sub
        End If


        If IsNumeric(txtValues1.Text) Then Iput1 = CDbl(Trim(txtValues1.Text))
        If IsNumeric(txtValues2.Text) Then Iput2 = CDbl(Trim(txtValues2.Text))
        If IsNumeric(txtValues3.Text) Then Iput3 = CDbl(Trim(txtValues3.Text))
        If IsNumeric(txtValues4.Text) Then Iput4 = CDbl(Trim(txtValues4.Text))
        ' Example: box 1 = 6 and box 2 = 2 give box 4 = 12 and box 3 = 3.
        If IsNumeric(txtValues1.Text) And IsNumeric(txtValues2.Text) Then
            Iput4 = Iput1 * Iput2
            Iput3 = Iput1 / Iput2
            txtValues4.Text = CStr(Iput4)
            txtValues3.Text = CStr(Iput3)
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues3.Text) = True Then
            Iput2 = Iput1 / Iput3
            ' box1 squared over box3 equals box1 times box2 because box2 = box1 / box3. So 6 and 3
            ' give box 2 = 2 and box 4 = 36 / 3 = 12.
            Iput4 = Iput1 ^ 2 / Iput3
            txtValues2.Text = CStr(Iput2)
            txtValues4.Text = CStr(Iput4)
            Exit Sub
        ElseIf IsNumeric(txtValues1.Text) = True And IsNumeric(txtValues4.Text) = True Then
            Iput2 = Iput4 / Iput1
            Iput3 = Iput1 ^ 2 / Iput4
            txtValues2.Text = CStr(Iput2)
            txtValues3.Text = CStr(Iput3)
            Exit Sub
        ElseIf IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues3.Text) = True Then
            Iput1 = Iput2 * Iput3
            Iput4 = Iput2 ^ 2 * Iput3
            txtValues1.Text = CStr(Iput1)
            txtValues4.Text = CStr(Iput4)
            Exit Sub
        ElseIf IsNumeric(txtValues3.Text) = True And IsNumeric(txtValues4.Text) = True Then
            ' box4 * box3 is box1 squared and box4 / box3 is box2 squared, so 3 and 12 give box 1
            ' = 6 and box 2 = 2. Only positive roots come out, and a negative product or quotient
            ' makes Math.Sqrt return NaN.
            Iput1 = Math.Sqrt(Iput4 * Iput3)
            Iput2 = Math.Sqrt(Iput4 / Iput3)
            txtValues1.Text = CStr(Iput1)
            txtValues2.Text = CStr(Iput2)
            Exit Sub
        ElseIf IsNumeric(txtValues2.Text) = True And IsNumeric(txtValues4.Text) = True Then
            Iput1 = Iput4 / Iput2
            ' This line puts the box 3 value, box4 over box2 squared, into Iput2, and the next
            ' lines write it to box 3. Box 2 = 2 and box 4 = 12 give box 1 = 6 and box 3 = 3.
            Iput2 = Iput4 / Iput2 ^ 2
            txtValues1.Text = CStr(Iput1)
            txtValues3.Text = CStr(Iput2)
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Only the boxes are emptied, and the Iput fields keep their values. Boxes 2 to 4 handle
    ''' TextChanged, which moves the keypad target, so the target is put back afterwards.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Without this restore, clearing boxes 2 to 4 could move the target from box 1 to 2, 3 or
        ' 4, whichever last changed.
        Dim bytKeep As Byte = bytCntrIndex1
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValues4.Text = ""
        bytCntrIndex1 = bytKeep

    End Sub

    ''' <summary>
    ''' GlVal picks the solver, and any other value does nothing. Results written to boxes 2 to 4
    ''' fire their TextChanged handlers, so after a solve the keypad targets the last of those boxes
    ''' written.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If GlVal = 809 Then
            funcSolve1()
        ElseIf GlVal = 810 Then
            funcSolve2()
        ElseIf GlVal = 865 Then
            funcSolve3()
        End If


    End Sub

    Private Sub CalculatorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub


    Private Sub cmdNumPad1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each call sets flgHelp and opens a new help window. Any exception thrown while creating or
    ''' showing it is caught and discarded, and then nothing visible happens.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            flgHelp = 1
            Dim pfrm As New EngCalc.frmHelp
            pfrm.Show()
        Catch
        End Try

    End Sub

    Private Sub CalculatorForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Leaves Cancel at False, so this handler never stops the form from closing.
        e.Cancel = False
    End Sub

End Class
