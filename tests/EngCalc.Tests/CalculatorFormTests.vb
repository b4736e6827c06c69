''' <summary>
''' Drives CalculatorForm through list entries 0, 1 and 2, whose NewCalculator calls set GlVal to
''' the proportion, ratio and Ohm's law solvers. Fill types the values, and MenuItem1 solves. The
''' tests check which box gets filled, the refusal message for each wrong input count, and that a
''' box holding no number is treated as the blank one.
''' </summary>
Public Class CalculatorFormTests

    ''' <summary>
    ''' The fourth value is typed only when it is given, so with three values txtValues4 keeps
    ''' whatever it already held.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As CalculatorForm, ByVal ParamArray values() As String)
        f.txtValues1.Text = values(0)
        f.txtValues2.Text = values(1)
        f.txtValues3.Text = values(2)
        If values.Length > 3 Then f.txtValues4.Text = values(3)
    End Sub

    <Fact>
    Public Sub ProportionFillsTheBlankBoxAndClearEmptiesAll()
        ' B / A = D / C with A = 2, B = 4 and C = 3 gives D = 4 × 3 / 2 = 6. MenuItem4 then
        ' empties all four boxes.
        OpenEntry(Of CalculatorForm)(0, Sub(f)
                                            Fill(f, "2", "4", "3", "")
                                            f.MenuItem1.PerformClick()
                                            Assert.Equal("6", f.txtValues4.Text)
                                            f.MenuItem4.PerformClick()
                                            Assert.All({f.txtValues1, f.txtValues2, f.txtValues3, f.txtValues4}, Sub(t) Assert.Equal("", t.Text))
                                        End Sub)
    End Sub

    <Fact>
    Public Sub RatioSolvesForTheQuotientOrTheDivisor()
        ' Ratio is built with three labels, so txtValues4 is hidden. C = 10 / 4 = 2.5, and with C
        ' given instead of B, B = 10 / 2.5 = 4.
        OpenEntry(Of CalculatorForm)(1, Sub(f)
                                            Assert.False(f.txtValues4.Visible)
                                            Fill(f, "10", "4", "")
                                            f.MenuItem1.PerformClick()
                                            Assert.Equal("2.5", f.txtValues3.Text)
                                            Fill(f, "10", "", "2.5")
                                            f.MenuItem1.PerformClick()
                                            Assert.Equal("4", f.txtValues2.Text)
                                        End Sub)
    End Sub

    <Fact>
    Public Sub OhmsLawGivesResistanceAndPowerFromVoltageAndCurrent()
        ' V = 12 and I = 2 give R = 12 / 2 = 6 and P = 12 × 2 = 24.
        OpenEntry(Of CalculatorForm)(2, Sub(f)
                                            Fill(f, "12", "2", "", "")
                                            f.MenuItem1.PerformClick()
                                            Assert.Equal("6", f.txtValues3.Text)
                                            Assert.Equal("24", f.txtValues4.Text)
                                        End Sub)
    End Sub

    <Fact>
    Public Sub EachSolverRefusesTheWrongCountOfInputs()
        ' Proportion refuses four inputs, ratio refuses one, and Ohm's law refuses three. Each
        ' case opens a fresh form, so Messages holds just that case's message, and the boxes stay
        ' as typed.
        Dim cases = {New With {.Entry = 0, .Values = {"2", "4", "3", "6"}, .Message = "You need only three inputs, please press clear and enter only three inputs"},
                     New With {.Entry = 1, .Values = {"10", "", "", ""}, .Message = "You need atleast two inputs"},
                     New With {.Entry = 2, .Values = {"12", "2", "6", ""}, .Message = "You cannot have more than two inputs"}}
        For Each c In cases
            OpenEntry(Of CalculatorForm)(c.Entry, Sub(f)
                                                      Fill(f, c.Values)
                                                      f.MenuItem1.PerformClick()
                                                      Assert.Equal({c.Message}, Messages)
                                                      Assert.Equal(c.Values, {f.txtValues1.Text, f.txtValues2.Text, f.txtValues3.Text, f.txtValues4.Text})
                                                  End Sub)
        Next
    End Sub

    <Fact>
    Public Sub EachSolverTakesABoxThatIsNotANumberForTheBlankOne()
        ' '1..2', '..' and 'x' do not parse as numbers, so each is overwritten with the solved
        ' value as if it had been blank.
        Dim cases = {New With {.Entry = 0, .Values = {"2", "4", "3", "1..2"}, .Solved = {"2", "4", "3", "6"}},
                     New With {.Entry = 1, .Values = {"10", "4", "..", ""}, .Solved = {"10", "4", "2.5", ""}},
                     New With {.Entry = 2, .Values = {"12", "2", "x", ""}, .Solved = {"12", "2", "6", "24"}}}
        For Each c In cases
            OpenEntry(Of CalculatorForm)(c.Entry, Sub(f)
                                                      Fill(f, c.Values)
                                                      f.MenuItem1.PerformClick()
                                                      Assert.Equal(c.Solved, {f.txtValues1.Text, f.txtValues2.Text, f.txtValues3.Text, f.txtValues4.Text})
                                                  End Sub)
        Next
    End Sub

End Class
