' Sizes fuel injectors from horsepower, an engine-type factor, injector count, a flow-rate value
' and an old and new pressure, with an on-screen keypad for entry. The constructor lays a row of
' picture buttons along the bottom of the form, and their clicks go through NumDisplay or MidValBS
' to whichever of the four input boxes bytCntrIndex1 names. That index is shared state set by each
' box's GotFocus, Click, KeyPress or TextChanged handler, so the keypad edits the box touched
' last. MenuItem1 maps the engine type to its factor, checks the inputs, writes the result to
' txtValOP0 and switches tab, while MenuItem3 clears all fields.
Imports System.Math

Public Class frmAuto5
    Dim Vwire As String
    ''' <summary>
    ''' Keypad target: 1 to 4 select txtValues0 to txtValues3. It starts at 0, and while it is 0 the
    ''' keypad and backspace buttons change nothing.
    ''' </summary>
    Dim bytCntrIndex1 As Byte
    Dim Iput1 As Double
    ''' <summary>
    ''' Character code of the latest KeyPress on an input box, set to 0 when that character is
    ''' refused.
    ''' </summary>
    Dim KeyAscii As Double
    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim flgip As Integer
    Dim flgHelp As String = 0
    ''' <summary>
    ''' One help form is created with this form, and each MenuItem4 click shows that same instance.
    ''' </summary>
    Dim hp As New frmHelp()
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Each button is 17 by 20 pixels at y 250, placed 18 pixels apart in the order 1 to 9,
        ' then 0, then the decimal point, with backspace last and wider. Digit button k takes
        ' images 2k and 2k+1 of IList1 as its normal and pressed looks, so ibut0 uses 0 and 1.
        ' This code runs after InitializeComponent because it reads IList1.
        ibut0 = New PictureButton()

        ibut0.Parent = Me
        ibut0.Bounds = New System.Drawing.Rectangle(162, 250, 17, 20)
        ibut0.ForeColor = System.Drawing.Color.Black
        ibut0.BackgroundImage = IList1.Images(0)
        ibut0.PressedImage = IList1.Images(1)


        ibut1 = New PictureButton()

        ibut1.Parent = Me
        ibut1.Bounds = New System.Drawing.Rectangle(0, 250, 17, 20)
        ibut1.ForeColor = System.Drawing.Color.Black
        ibut1.BackgroundImage = IList1.Images(2)
        ibut1.PressedImage = IList1.Images(3)

        ibut2 = New PictureButton()

        ibut2.Parent = Me
        ibut2.Bounds = New System.Drawing.Rectangle(18, 250, 17, 20)
        ibut2.ForeColor = System.Drawing.Color.Black
        ibut2.BackgroundImage = IList1.Images(4)
        ibut2.PressedImage = IList1.Images(5)

        ibut3 = New PictureButton()

        ibut3.Parent = Me
        ibut3.Bounds = New System.Drawing.Rectangle(36, 250, 17, 20)
        ibut3.ForeColor = System.Drawing.Color.Black
        ibut3.BackgroundImage = IList1.Images(6)
        ibut3.PressedImage = IList1.Images(7)

        ibut4 = New PictureButton()

        ibut4.Parent = Me
        ibut4.Bounds = New System.Drawing.Rectangle(54, 250, 17, 20)
        ibut4.ForeColor = System.Drawing.Color.Black
        ibut4.BackgroundImage = IList1.Images(8)
        ibut4.PressedImage = IList1.Images(9)

        ibut5 = New PictureButton()

        ibut5.Parent = Me
        ibut5.Bounds = New System.Drawing.Rectangle(72, 250, 17, 20)
        ibut5.ForeColor = System.Drawing.Color.Black
        ibut5.BackgroundImage = IList1.Images(10)
        ibut5.PressedImage = IList1.Images(11)


        ibut6 = New PictureButton()

        ibut6.Parent = Me
        ibut6.Bounds = New System.Drawing.Rectangle(90, 250, 17, 20)
        ibut6.ForeColor = System.Drawing.Color.Black
        ibut6.BackgroundImage = IList1.Images(12)
        ibut6.PressedImage = IList1.Images(13)

        ibut7 = New PictureButton()

        ibut7.Parent = Me
        ibut7.Bounds = New System.Drawing.Rectangle(108, 250, 17, 20)
        ibut7.ForeColor = System.Drawing.Color.Black
        ibut7.BackgroundImage = IList1.Images(14)
        ibut7.PressedImage = IList1.Images(15)

        ibut8 = New PictureButton()

        ibut8.Parent = Me
        ibut8.Bounds = New System.Drawing.Rectangle(126, 250, 17, 20)
        ibut8.ForeColor = System.Drawing.Color.Black
        ibut8.BackgroundImage = IList1.Images(16)
        ibut8.PressedImage = IList1.Images(17)

        ibut9 = New PictureButton()

        ibut9.Parent = Me
        ibut9.Bounds = New System.Drawing.Rectangle(144, 250, 17, 20)
        ibut9.ForeColor = System.Drawing.Color.Black
        ibut9.BackgroundImage = IList1.Images(18)
        ibut9.PressedImage = IList1.Images(19)

        ' The decimal button uses IList1 images 20 and 21, just after the digits' twenty images.
        ibutdec = New PictureButton()

        ibutdec.Parent = Me
        ibutdec.Bounds = New System.Drawing.Rectangle(180, 250, 17, 20)
        ibutdec.ForeColor = System.Drawing.Color.Black
        ibutdec.BackgroundImage = IList1.Images(20)
        ibutdec.PressedImage = IList1.Images(21)

        ' Backspace is 41 pixels wide and ends at x 239, and its two images come from IList2.
        ibacksp = New PictureButton()

        ibacksp.Parent = Me
        ibacksp.Bounds = New System.Drawing.Rectangle(198, 250, 41, 20)
        ibacksp.ForeColor = System.Drawing.Color.Black
        ibacksp.BackgroundImage = IList2.Images(0)
        ibacksp.PressedImage = IList2.Images(1)

    End Sub
    Private Sub frmAuto5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Engine types are listed in the same order as the factors in ComboBox1, because MenuItem1
        ' pairs them by index.
        cboval0.Items.Add("TPI/TBI (estimate)")
        cboval0.Items.Add("supercharged")
        cboval0.Items.Add("turbocharged")

        ' The factors are indexed 0, 1 and 2, matching TPI/TBI, supercharged and turbocharged.
        ' Adding an engine type needs a factor at the same position here.
        ComboBox1.Items.Add("0.5")
        ComboBox1.Items.Add("0.6")
        ComboBox1.Items.Add("0.625")

        ' Injector counts offered in the list.
        cboval1.Items.Add("2")
        cboval1.Items.Add("4")
        cboval1.Items.Add("6")
        cboval1.Items.Add("8")
        cboval1.Items.Add("10")
        Me.BringToFront()

    End Sub
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' The engine type picks its factor by position: supercharged, at index 1, selects "0.6".
        ' If no engine type is selected, the index is -1 and ComboBox1's selection is cleared.
        ComboBox1.SelectedIndex = cboval0.SelectedIndex
        Dim Bsfc As String
        Dim InjectorCount As String
        Dim Horsepower As String
        Dim FlowRate As String
        Dim OldPressure As String
        Dim NewPressure As String
        Bsfc = ComboBox1.Text
        InjectorCount = cboval1.Text
        Horsepower = txtValues0.Text
        FlowRate = txtValues1.Text
        OldPressure = txtValues2.Text
        NewPressure = txtValues3.Text

        ' Empty text, and text that is not a number, is rejected here before it goes on to CDbl.
        If Bsfc = "" Or InjectorCount = "" Or Not IsNumeric(Horsepower) Or Not IsNumeric(FlowRate) Or Not IsNumeric(OldPressure) Or Not IsNumeric(NewPressure) Then
            MsgBox("Enter the values")
        Else

            ' Injector size = horsepower * factor / (injectors * flow rate) * Sqrt(old pressure /
            ' new pressure). Example: 300 hp, factor 0.5, 8 injectors and flow rate 0.8 give
            ' 23.4375; with old 36 and new 49 this is scaled by 6/7 to about 20.09. A zero divisor
            ' gives Infinity or NaN, and a negative pressure ratio makes Sqrt return NaN.
            txtValOP0.Text = CDbl(Horsepower) * CDbl(Bsfc) / (CDbl(InjectorCount) * CDbl(FlowRate)) * Sqrt(CDbl(OldPressure) / CDbl(NewPressure))
            ' The hint about the coloured labels appears only when the calculation is started from
            ' the first tab.
            If TabControl1.SelectedIndex = 0 Then
                MsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "EngCalc - CYVELOR Tech")
            End If
            ' Shows the second tab after every successful calculation.
            TabControl1.SelectedIndex = 1
        End If

    End Sub
    ''' <summary>
    ''' Copies the label and the full result into lblTitle, so a value too long for the box can be
    ''' read, for example "label = 20.0892857142857". An empty result leaves the title as it was.
    ''' </summary>
    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus
        If (Len(txtValOP0.Text) > 0) Then
            lblTitle.Text = lblValO1.Text & " = " & txtValOP0.Text
            txtValOP0.Focus()
        End If
    End Sub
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
    ''' <summary>
    ''' Appends one character to the box that bytCntrIndex1 selects. The value returned is never
    ''' set, and the callers ignore it.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String)
        ' The loop runs once, with LoopCounter equal to bytCntrIndex1. Any value outside 1 to 4,
        ' such as the starting 0, matches no branch.
        For LoopCounter = bytCntrIndex1 To bytCntrIndex1
            If (LoopCounter = 1) Then
                txtValues0.Text = txtValues0.Text & strNV
            End If
            If (LoopCounter = 2) Then
                txtValues1.Text = txtValues1.Text & strNV
            End If
            If (LoopCounter = 3) Then
                txtValues2.Text = txtValues2.Text & strNV
            End If
            If (LoopCounter = 4) Then
                txtValues3.Text = txtValues3.Text & strNV
            End If
        Next LoopCounter

    End Function
    ''' <summary>
    ''' Deletes the last character of the box selected by bytCntrIndex1, using the same one-pass
    ''' loop as NumDisplay.
    ''' </summary>
    Private Sub ibacksp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        Dim I As Integer
        For I = bytCntrIndex1 To bytCntrIndex1
            If (I = 1) Then
                txtValues0.Text = MidValBS(txtValues0.Text)
            End If
            If (I = 2) Then
                txtValues1.Text = MidValBS(txtValues1.Text)
            End If
            If (I = 3) Then
                txtValues2.Text = MidValBS(txtValues2.Text)
            End If
            If (I = 4) Then
                txtValues3.Text = MidValBS(txtValues3.Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Moving focus into a box makes it the keypad target. Each box has its own fixed index from 1
    ''' to 4.
    ''' </summary>
    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        bytCntrIndex1 = 1
    End Sub
    Private Sub txtValues1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.GotFocus
        bytCntrIndex1 = 2
    End Sub
    Private Sub txtValues2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.GotFocus
        bytCntrIndex1 = 3
    End Sub
    Private Sub txtValues3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.GotFocus
        bytCntrIndex1 = 4
    End Sub
    ''' <summary>
    ''' "12.5" becomes "12.". Empty or whitespace-only text assigns nothing, so Nothing is
    ''' returned and a field holding only spaces is emptied.
    ''' </summary>
    Private Function MidValBS(ByVal strTxtVal As String) As String
        If Len(Trim(strTxtVal)) > 0 Then
            ' Removes one character from the end. "5 " becomes "5" because the check above trims
            ' but this line does not.
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    ''' <summary>
    ''' Tapping the first box selects it as keypad target 1.
    ''' </summary>
    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If

    End Sub
    ''' <summary>
    ''' Typed characters are filtered: codes up to 26, such as backspace (8), pass unchecked, and
    ''' any other character must be a digit, '.' or '-'. For example 'a' (97) is not in the set, so
    ''' KeyAscii becomes 0.
    ''' </summary>
    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
        ' Setting Handled when KeyAscii is 0 keeps the refused character out of the box.
        e.Handled = (KeyAscii = 0)
    End Sub
    ''' <summary>
    ''' Any change to this box's text, whether typed, from the keypad or from clearing, makes it
    ''' keypad target 2.
    ''' </summary>
    Private Sub txtValues1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        flgip = 2
        bytCntrIndex1 = 2
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub
    ''' <summary>
    ''' Any text change, including clearing, makes this box keypad target 3.
    ''' </summary>
    Private Sub txtValues2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub
    ''' <summary>
    ''' Applies the same character filter as the first box, for the third box.
    ''' </summary>
    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub
    ''' <summary>
    ''' Any text change, including clearing, makes this box keypad target 4.
    ''' </summary>
    Private Sub txtValues3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 4
        bytCntrIndex1 = 4
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
    End Sub
    ''' <summary>
    ''' Applies the same character filter as the first box, for the fourth box.
    ''' </summary>
    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 4
        Dim strValid As String
        strValid = "0123456789.-"
        ' Validate input characters 
        If KeyAscii > 26 Then
            If InStr(strValid, Chr(KeyAscii)) = 0 Then KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub
    ''' <summary>
    ''' Each cleared field that was not already empty raises TextChanged, which moves the keypad
    ''' target, so the target is put back afterwards.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim bytKeep As Byte = bytCntrIndex1
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        ' The result is cleared as well, so an old answer is not shown next to new inputs.
        txtValOP0.Text = ""
        bytCntrIndex1 = bytKeep

    End Sub
    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged

    End Sub
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The String flag receives the text "1" from the number.
        flgHelp = 1
        hp.Show()
    End Sub

    Private Sub frmAuto5_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Leaves Cancel false, so closing the form always goes ahead.
        e.Cancel = False
    End Sub
End Class
