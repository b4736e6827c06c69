''' <summary>
''' The start form: a list of the calculators. Clicking an entry opens its form as a dialog, so
''' only one calculator (and one GlVal) is in use at a time.
''' </summary>
Public Class frmMain

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstCalc.Items.Add("Proportion")
        lstCalc.Items.Add("Ratio")
        lstCalc.Items.Add("Ohm's Law and Power")
        lstCalc.Items.Add("Series-Parallel Resistors")
        lstCalc.Items.Add("Highway Crosswind")
        lstCalc.Items.Add("Model Car Life Size Scale")
        lstCalc.Items.Add("Annual Gas Cost Approximation")
        lstCalc.Items.Add("Total Dynamic Head")
        lstCalc.Items.Add("Fuel Injector Size")
    End Sub

    Private Sub lstCalc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCalc.Click
        Dim frm As Form
        Select Case lstCalc.SelectedIndex
            Case 0
                frm = NewCalculator(809, "Proportion  B / A = D / C", "Enter any three values", "A", "B", "C", "D")
            Case 1
                frm = NewCalculator(810, "Ratio  C = A / B", "Enter any two values", "A", "B", "C")
            Case 2
                frm = NewCalculator(865, "Ohm's Law  V = I x R,  P = V x I", "Enter any two values", "Voltage (V)", "Current (A)", "Resistance (ohm)", "Power (W)")
            Case 3
                frm = New frm4SPResistor
            Case 4
                frm = New frmAuto1
            Case 5
                frm = New frmAuto2
            Case 6
                frm = New frmAuto3
            Case 7
                frm = New frmAuto4
            Case 8
                frm = New frmAuto5
            Case Else
                Exit Sub
        End Select
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Sets GlVal, which picks CalculatorForm's solver, and the form's texts. With three labels the
    ''' fourth box is hidden.
    ''' </summary>
    Private Function NewCalculator(ByVal intVal As Integer, ByVal strTitle As String, ByVal strHint As String, ByVal ParamArray strLabels() As String) As CalculatorForm
        GlVal = intVal
        Dim frm As New CalculatorForm
        frm.lblTitle.Text = strTitle
        frm.Label1.Text = strHint
        frm.lblvalues1.Text = strLabels(0)
        frm.lblvalues2.Text = strLabels(1)
        frm.lblvalues3.Text = strLabels(2)
        If strLabels.Length > 3 Then
            frm.lblvalues4.Text = strLabels(3)
        Else
            frm.lblvalues4.Visible = False
            frm.txtValues4.Visible = False
        End If
        Return frm
    End Function

End Class
