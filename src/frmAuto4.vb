' Computes a pipe-flow result from four typed values and a chosen pipe material, with a twelve-key
' on-screen keypad built in code. The load handler fills two parallel lists, materials and their C
' factors, and the calculate menu picks the factor at the same index as the chosen material.
' Focus, click, key-press and text-change handlers on the four input boxes record which box is
' current in bytCntrIndex1, and the digit, decimal and backspace keys all edit that box through
' it. The result goes to txtValOP0 on the second tab, and focusing that box copies the full value
' into the title label.
Imports System.Math
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports InTheHand.Data
Imports InTheHand.Data.Sql
Public Class frmAuto4

    ''' <summary>
    ''' The keypad buttons are created in the constructor rather than by the designer; their Click
    ''' events feed NumDisplay or the backspace handler below.
    ''' </summary>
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

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ibut0 = New PictureButton
        ' Buttons are created after InitializeComponent because their images come from IList1 and
        ' IList2, which must already hold images at the indices used. All keys share the row at y
        ' 250: digits 1 to 9 run from x 0 in steps of 18, then 0 at 162, the decimal point at 180
        ' and the wider backspace at 198, ending at x 239.
        ibut0.Parent = Me
        ibut0.Bounds = New Rectangle(162, 250, 17, 20)
        ibut0.ForeColor = System.Drawing.Color.Black
        ' Images come in pairs from IList1: digit d uses index 2d when up and 2d+1 when pressed,
        ' so 0 takes 0 and 1, 9 takes 18 and 19, and the decimal key takes 20 and 21.
        ibut0.BackgroundImage = Me.IList1.Images(0)
        ibut0.PressedImage = Me.IList1.Images(1)

        ibut1 = New PictureButton
        ibut1.Parent = Me
        ibut1.Bounds = New Rectangle(0, 250, 17, 20)
        ibut1.ForeColor = System.Drawing.Color.Black
        ibut1.BackgroundImage = Me.IList1.Images(2)
        ibut1.PressedImage = Me.IList1.Images(3)

        ibut2 = New PictureButton
        ibut2.Parent = Me
        ibut2.Bounds = New Rectangle(18, 250, 17, 20)
        ibut2.ForeColor = System.Drawing.Color.Black
        ibut2.BackgroundImage = Me.IList1.Images(4)
        ibut2.PressedImage = Me.IList1.Images(5)

        ibut3 = New PictureButton
        ibut3.Parent = Me
        ibut3.Bounds = New Rectangle(36, 250, 17, 20)
        ibut3.ForeColor = System.Drawing.Color.Black
        ibut3.BackgroundImage = Me.IList1.Images(6)
        ibut3.PressedImage = Me.IList1.Images(7)

        ibut4 = New PictureButton
        ibut4.Parent = Me
        ibut4.Bounds = New Rectangle(54, 250, 17, 20)
        ibut4.ForeColor = System.Drawing.Color.Black
        ibut4.BackgroundImage = Me.IList1.Images(8)
        ibut4.PressedImage = Me.IList1.Images(9)

        ibut5 = New PictureButton
        ibut5.Parent = Me
        ibut5.Bounds = New Rectangle(72, 250, 17, 20)
        ibut5.ForeColor = System.Drawing.Color.Black
        ibut5.BackgroundImage = Me.IList1.Images(10)
        ibut5.PressedImage = Me.IList1.Images(11)

        ibut6 = New PictureButton
        ibut6.Parent = Me
        ibut6.Bounds = New Rectangle(90, 250, 17, 20)
        ibut6.ForeColor = System.Drawing.Color.Black
        ibut6.BackgroundImage = Me.IList1.Images(12)
        ibut6.PressedImage = Me.IList1.Images(13)

        ibut7 = New PictureButton
        ibut7.Parent = Me
        ibut7.Bounds = New Rectangle(108, 250, 17, 20)
        ibut7.ForeColor = System.Drawing.Color.Black
        ibut7.BackgroundImage = Me.IList1.Images(14)
        ibut7.PressedImage = Me.IList1.Images(15)

        ibut8 = New PictureButton
        ibut8.Parent = Me
        ibut8.Bounds = New Rectangle(126, 250, 17, 20)
        ibut8.ForeColor = System.Drawing.Color.Black
        ibut8.BackgroundImage = Me.IList1.Images(16)
        ibut8.PressedImage = Me.IList1.Images(17)

        ibut9 = New PictureButton
        ibut9.Parent = Me
        ibut9.Bounds = New Rectangle(144, 250, 17, 20)
        ibut9.ForeColor = System.Drawing.Color.Black
        ibut9.BackgroundImage = Me.IList1.Images(18)
        ibut9.PressedImage = Me.IList1.Images(19)

        ibutdec = New PictureButton
        ibutdec.Parent = Me
        ibutdec.Bounds = New Rectangle(180, 250, 17, 20)
        ibutdec.ForeColor = System.Drawing.Color.Black
        ibutdec.BackgroundImage = Me.IList1.Images(20)
        ibutdec.PressedImage = Me.IList1.Images(21)

        ibacksp = New PictureButton
        ibacksp.Parent = Me
        ibacksp.Bounds = New Rectangle(198, 250, 41, 20)
        ibacksp.ForeColor = System.Drawing.Color.Black
        ' Backspace is the only key drawn from IList2, with its own up and pressed pair at 0 and
        ' 1.
        ibacksp.BackgroundImage = Me.IList2.Images(0)
        ibacksp.PressedImage = Me.IList2.Images(1)
    End Sub

    Dim Vwire As String

    Private Sub frmAuto4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Order matters: MenuItem1_Click selects the factor in ComboBox1 by the same index, so
        ' each material pairs with the factor added at the same position below.
        cboval0.Items.Add("Plastic")
        cboval0.Items.Add("Rubber Lined")
        cboval0.Items.Add("New Steel")
        cboval0.Items.Add("Old Steel")
        cboval0.Items.Add("Corroded Steel")

        ' Parallel to cboval0: Plastic maps to 150, Rubber Lined and New Steel both to 120, Old
        ' Steel to 105 and Corroded Steel to 80.
        ComboBox1.Items.Add("150")
        ComboBox1.Items.Add("120")
        ComboBox1.Items.Add("120")
        ComboBox1.Items.Add("105")
        ComboBox1.Items.Add("80")

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' Copying the index lets the material choice drive the factor; with no material chosen the
        ' index is -1, which clears ComboBox1's selection.
        ComboBox1.SelectedIndex = cboval0.SelectedIndex
        Dim CFactor As String
        Dim FlowRate As String, PipeDiameter As String, PipeLength As String, Elevation As String
        CFactor = ComboBox1.Text
        FlowRate = txtValues0.Text
        PipeDiameter = txtValues1.Text
        PipeLength = txtValues2.Text
        Elevation = txtValues3.Text

        ' Empty fields, and text that CDbl cannot convert, are rejected here.
        If CFactor = "" _
        Or Not IsNumeric(FlowRate) _
        Or Not IsNumeric(PipeDiameter) _
        Or Not IsNumeric(PipeLength) _
        Or Not IsNumeric(Elevation) Then
            MsgBox("Enter the values")
            Exit Sub
        End If

        ' The factors *1/1, *25.4/25.4 and *0.305/0.305 cancel, and 0.06308352258390108*15.852 is
        ' about 1.0000, so the value is elevation + 0.002083*(100/C)^1.85*Q^1.85*L / D^4.8655. For
        ' C 150, Q 100, D 4, L 100 and elevation 0 this gives about 0.58. Because these are Double
        ' operations, a factor or diameter of 0 yields Infinity and a negative diameter yields NaN
        ' instead of an error. The Double is turned into text by implicit conversion.
        txtValOP0.Text = CDbl(Elevation) * 1 / 1 + 0.002083 * ((100 / (CDbl(CFactor))) ^ 1.85) * ((CDbl(FlowRate) * 0.06308352258390108 * 15.852) ^ 1.85) / ((CDbl(PipeDiameter) * 25.4 / 25.4) ^ 4.8655) * CDbl(PipeLength) * (0.305) / (0.305)

        ' The hint appears only when calculating from the first tab; the switch to tab 1 happens
        ' either way.
        If Me.TabControl1.SelectedIndex = 0 Then
            MsgBox("To see the full value please tap on the Labels next to the Output Value with Colored Background", , "EngCalc - CYVELOR Tech")
        End If
        Me.TabControl1.SelectedIndex = 1

    End Sub

    Private Sub txtValOP0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValOP0.GotFocus

        If Len(Me.txtValOP0.Text) > 0 Then
            ' Copies the label text and the whole result into lblTitle, so the full value can be
            ' read there; an empty result leaves the title unchanged.
            Me.lblTitle.Text = Me.lblValO1.Text & " = " & Me.txtValOP0.Text
            Me.txtValOP0.Focus()
        End If

    End Sub
    Private Sub ibut1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibut1.Click
        ' Each digit handler only passes its character on; the box it lands in depends on
        ' bytCntrIndex1, not on the button.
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
    ''' The loop runs exactly once, with LoopCounter equal to bytCntrIndex1, and values 1 to 4
    ''' append to txtValues0 to txtValues3. While the index is still 0, before any box has been
    ''' focused, clicked or typed in, nothing is appended. Characters are appended without checking
    ''' the resulting text, so a value such as 1.2.3 is only caught by the IsNumeric test when
    ''' calculating.
    ''' </summary>
    Private Function NumDisplay(ByVal strNV As String) As Object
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
            If LoopCounter = 4 Then
                Me.txtValues3.Text = Me.txtValues3.Text & strNV
            End If
        Next LoopCounter

    End Function

    ''' <summary>
    ''' Current keypad target: 1 to 4 for txtValues0 to txtValues3, or 0 before any is chosen; the
    ''' input-box handlers set it.
    ''' </summary>
    Dim bytCntrIndex1 As Byte

    Private Sub ibacksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ibacksp.Click
        ' Same one-pass loop as NumDisplay: only the box selected by bytCntrIndex1 loses its last
        ' character.
        For I As Integer = bytCntrIndex1 To bytCntrIndex1
            If I = 1 Then
                Me.txtValues0.Text = MidValBS(Me.txtValues0.Text)
            End If
            If I = 2 Then
                Me.txtValues1.Text = MidValBS(Me.txtValues1.Text)
            End If
            If I = 3 Then
                Me.txtValues2.Text = MidValBS(Me.txtValues2.Text)
            End If
            If I = 4 Then
                Me.txtValues3.Text = MidValBS(Me.txtValues3.Text)
            End If
        Next I
    End Sub

    Private Sub txtValues0_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.GotFocus
        ' Focusing a box makes it the keypad target, so tapping a field and then keypad keys edits
        ' that field.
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

    Private Function MidValBS(ByVal strTxtVal As String) As String
        ' Removes the last character only when the text has something other than spaces: "12.5"
        ' becomes "12." and "3 " becomes "3". For empty or all-space text nothing is assigned, so
        ' the function returns Nothing.
        If Len(Trim(strTxtVal)) > 0 Then
            MidValBS = Mid(strTxtVal, 1, Len(strTxtVal) - 1)
        End If
    End Function

    Dim Iput1 As Double
    Dim KeyAscii As Double

    Private Sub txtValues0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValues0.Click
        flgip = 1
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        ' KeyAscii still holds the code of the last key pressed in a box with a KeyPress handler,
        ' so this test only resets that shared field; the click itself is what moves the keypad
        ' target to the first box.
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues0.KeyPress
        ' Codes up to 26 pass through, which lets control keys such as backspace (8) work; any
        ' other key outside digits, '.' and '-' is set to 0 and then marked handled so the box
        ' ignores it. Typing also sets the keypad target, so hardware keys and keypad act on the
        ' same box.
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 1
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub


    Dim piMenuLeft As Double
    Dim piMenuTop As Double
    Dim flgip As Integer

    Private Sub txtValues1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues1.TextChanged
        ' Any change to this box's text, whether from typing, the keypad or code, makes it the
        ' target; the KeyAscii test here only resets the shared field, because the text has
        ' already changed.
        flgip = 2
        bytCntrIndex1 = 2
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues2.TextChanged
        flgip = 3
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues2.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 3
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub


    Private Sub txtValues3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValues3.TextChanged
        flgip = 4
        bytCntrIndex1 = 4
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub txtValues3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValues3.KeyPress
        KeyAscii = Asc(e.KeyChar)
        bytCntrIndex1 = 4
        Dim strValid As String
        strValid = "0123456789.-"
        If KeyAscii > 26 AndAlso InStr(strValid, Chr(KeyAscii)) = 0 Then
            KeyAscii = 0
        End If
        e.Handled = (KeyAscii = 0)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Changing the text of txtValues1-3 fires their TextChanged handlers, which move the
        ' keypad target, so the target is put back afterwards.
        Dim bytKeep As Byte = bytCntrIndex1
        txtValues0.Text = ""
        txtValues1.Text = ""
        txtValues2.Text = ""
        txtValues3.Text = ""
        txtValOP0.Text = ""
        ' For example, with target 1 when Clear is chosen, clearing a non-empty txtValues3 last
        ' leaves the index at 4; restoring gives back 1.
        bytCntrIndex1 = bytKeep
    End Sub

    Private Sub TabPage1_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage1.EnabledChanged
    End Sub


    Dim flgHelp As String = 0
    ''' <summary>
    ''' One help form is created along with this form, and each Show reuses that same instance.
    ''' </summary>
    Dim hp As New frmHelp

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        flgHelp = 1
        hp.Show()
    End Sub

    Private Sub frmAuto4_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Setting Cancel to False lets the form close whenever closing is requested.
        e.Cancel = False
    End Sub
End Class
