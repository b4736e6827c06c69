''' <summary>
''' Drives frm4SPResistor, list entry 3. Its first tab keeps running series and parallel totals
''' across taps of butcalc until butclear resets them. Its second tab works out a missing parallel
''' resistor from the first resistor and the total.
''' </summary>
Public Class ResistorTests

    <Fact>
    Public Sub SeriesParallelTotalsRunUntilClear()
        ' Two taps with 100 give a series total of 100 + 100 = 200 and a parallel total of 1 /
        ' (1/100 + 1/100) = 50. After butclear the totals restart, so one tap gives 100 and 100.
        OpenEntry(Of frm4SPResistor)(3, Sub(f)
                                            f.txtValues0.Text = "100"
                                            Tap(f.butcalc)
                                            Tap(f.butcalc)
                                            Assert.Equal({"200", "50"}, {f.txtValues1.Text, f.txtValues2.Text})
                                            Tap(f.butclear)
                                            f.txtValues0.Text = "100"
                                            Tap(f.butcalc)
                                            Assert.Equal({"100", "100"}, {f.txtValues1.Text, f.txtValues2.Text})
                                        End Sub)
    End Sub

    <Fact>
    Public Sub RunningTotalsKeepTheirFractionWhereTheLocaleWritesAComma()
        ' Under de-DE, where the decimal separator is a comma, two 0.5 resistors must still total
        ' 1 in series and 0.25 in parallel. Finally restores the culture so that later tests run
        ' unchanged.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            OpenEntry(Of frm4SPResistor)(3, Sub(f)
                                                f.txtValues0.Text = "0.5"
                                                Tap(f.butcalc)
                                                Tap(f.butcalc)
                                                Assert.Equal("1", f.txtValues1.Text)
                                                Assert.Equal(0.25, CDbl(f.txtValues2.Text))
                                            End Sub)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub SecondParallelResistorFromTheFirstAndTheTotal()
        OpenEntry(Of frm4SPResistor)(3, Sub(f)
                                            ' A first resistor of 300 and a total of 200 give 1 /
                                            ' (1/200 − 1/300) = 600. An empty first box is refused
                                            ' with 'Enter the values'.
                                            f.TabControl1.SelectedIndex = 1
                                            f.txtValuesN0.Text = "300"
                                            f.txtValuesN1.Text = "200"
                                            Tap(f.butcalc1)
                                            Assert.Equal("600", f.txtValuesN2.Text)
                                            f.txtValuesN0.Text = ""
                                            Tap(f.butcalc1)
                                            Assert.Equal({"Enter the values"}, Messages)
                                        End Sub)
    End Sub

End Class
