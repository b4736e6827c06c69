''' <summary>
''' Opens the calculators behind list entries 4 to 8 with OpenEntry and drives each one inside the
''' callback while its dialog is shown. Most tests type into the input boxes, run the calculation
''' with MenuItem1, and check the output boxes, the selected tab and the message texts that
''' OpenEntry gathers in Messages. Messages is cleared for each opened form, so each asserted list
''' holds only that form's messages, in the order they appeared.
''' </summary>
Public Class AutoFormTests

    ''' <summary>
    ''' Shown after a successful calculation. The tests expect it once per opened form, even when a
    ''' later calculation also succeeds.
    ''' </summary>
    Private Const Hint As String = "To see the full value please tap on the Labels next to the Output Value with Colored Background"

    ''' <summary>
    ''' Types the heading, wind direction and speed into the three input boxes, then runs the
    ''' calculation through MenuItem1.
    ''' </summary>
    Private Shared Sub Crosswind(ByVal f As frmAuto1, ByVal heading As String, ByVal wind As String, ByVal speed As String)
        f.txtValues0.Text = heading
        f.txtValues1.Text = wind
        f.txtValues2.Text = speed
        f.MenuItem1.PerformClick()
    End Sub

    <Fact>
    Public Sub CrosswindSplitsTheWindIntoSideAndForwardParts()
        ' Heading 90 and wind 120 are 30° apart. The expected 10 and 17 agree with 20 × sin 30° =
        ' 10 and 20 × cos 30° ≈ 17.3. A success selects tab 1, and the malformed '9..0' then adds
        ' only the required-fields message, with no second hint.
        OpenEntry(Of frmAuto1)(4, Sub(f)
                                      Crosswind(f, "90", "120", "20")
                                      Assert.Equal({"right", "10", "loss", "17"}, {f.txtValOP0.Text, f.txtValOP1.Text, f.txtValOP2.Text, f.txtValOP3.Text})
                                      Assert.Equal(1, f.TabControl1.SelectedIndex)
                                      Assert.Equal({Hint}, Messages)
                                      Crosswind(f, "9..0", "120", "20")
                                      Assert.Equal({Hint, "Highway heading, Wind direction and Speed are required"}, Messages)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub CrosswindFromTheLeftAndBehindIsLeftAndGain()
        ' With heading 300 and wind 150, the expected words flip to left and gain.
        OpenEntry(Of frmAuto1)(4, Sub(f)
                                      Crosswind(f, "300", "150", "20")
                                      Assert.Equal({"left", "gain"}, {f.txtValOP0.Text, f.txtValOP2.Text})
                                  End Sub)
    End Sub

    <Fact>
    Public Sub CrosswindTakesTheShorterWayRoundTheCompass()
        ' 350 and 10 lie 20° apart across north. The expected side part 7 agrees with 20 × sin 20°
        ' ≈ 6.8, rounded.
        OpenEntry(Of frmAuto1)(4, Sub(f)
                                      Crosswind(f, "350", "10", "20")
                                      Assert.Equal({"right", "7", "loss"}, {f.txtValOP0.Text, f.txtValOP1.Text, f.txtValOP2.Text})
                                  End Sub)
    End Sub

    <Fact>
    Public Sub TappingAnOutputCopiesItsLabelAndValueIntoTheTitle()
        ' Focusing an output box writes its label, ' = ' and its value into lblTitle, which is
        ' where the hint sends the user to read a full value.
        OpenEntry(Of frmAuto1)(4, Sub(f)
                                      Crosswind(f, "90", "120", "20")
                                      f.txtValOP1.Focus()
                                      Assert.Equal(f.lblValO1.Text & " = 10", f.lblTitle.Text)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub KeypadTypesIntoTheFocusedBoxOnly()
        ' A tap with no input box focused types nowhere. With txtValues0 focused, each key appends
        ' its character in tap order, ibutdec appends '.', and ibacksp drops the last character.
        OpenEntry(Of frmAuto1)(4, Sub(f)
                                      Tap(f.ibut7)
                                      Assert.Equal({"", "", ""}, {f.txtValues0.Text, f.txtValues1.Text, f.txtValues2.Text})
                                      f.txtValues0.Focus()
                                      For Each k In {f.ibut1, f.ibut2, f.ibut3, f.ibut4, f.ibut5, f.ibut6, f.ibut7, f.ibut8, f.ibut9, f.ibut0, f.ibutdec}
                                          Tap(k)
                                      Next
                                      Assert.Equal("1234567890.", f.txtValues0.Text)
                                      Tap(f.ibacksp)
                                      Assert.Equal("1234567890", f.txtValues0.Text)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub ModelScaleGivesInchesToTheFootAndScaleSize()
        ' With 'Other', 0.25 and 10 give 48 and 480, matching 12 / 0.25 and 48 × 10. With 'Plastic
        ' 24', the expected 0.5 and 5 match 12 / 24 and 0.5 × 10, whatever the typed 1. A letter
        ' and an empty selection (index -1) are both refused, and the outputs keep the last good
        ' result.
        OpenEntry(Of frmAuto2)(5, Sub(f)
                                      f.cboval0.SelectedIndex = f.cboval0.Items.IndexOf("Other")
                                      f.txtValues0.Text = "0.25"
                                      f.txtValues1.Text = "10"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({"48", "480"}, {f.txtValOP0.Text, f.txtValOP1.Text})
                                      f.cboval0.SelectedIndex = f.cboval0.Items.IndexOf("Plastic 24")
                                      f.txtValues0.Text = "1"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({"0.5", "5"}, {f.txtValOP0.Text, f.txtValOP1.Text})
                                      f.txtValues0.Text = "a"
                                      f.MenuItem1.PerformClick()
                                      f.txtValues0.Text = "1"
                                      f.cboval0.SelectedIndex = -1
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({Hint, "Enter the values", "Enter the values"}, Messages)
                                      Assert.Equal({"0.5", "5"}, {f.txtValOP0.Text, f.txtValOP1.Text})
                                  End Sub)
    End Sub

    <Fact>
    Public Sub GasCostFillsTheMileageOfTheVehicleAndPricesAYear()
        ' Choosing a vehicle writes its mileage, here '32.50', into txtValues0, which the test
        ' then overwrites. Worked numbers: 12000 / 24 = 500, and 500 × 1.50 = 750.
        OpenEntry(Of frmAuto3)(6, Sub(f)
                                      f.cboval1.SelectedIndex = f.cboval1.Items.IndexOf("Honda, Civic")
                                      Assert.Equal("32.50", f.txtValues0.Text)
                                      f.txtValues0.Text = "24"
                                      f.txtValues1.Text = "12000"
                                      f.txtValues2.Text = "1.50"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal("750", f.txtValOP0.Text)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub TotalDynamicHeadAddsFrictionToElevation()
        ' Plastic pipe with inputs 100, 2, 100 and 10 is expected to give about 26.91 to two
        ' places. The malformed '2..5' is then refused, after the single hint.
        OpenEntry(Of frmAuto4)(7, Sub(f)
                                      f.cboval0.SelectedIndex = f.cboval0.Items.IndexOf("Plastic")
                                      f.txtValues0.Text = "100"
                                      f.txtValues1.Text = "2"
                                      f.txtValues2.Text = "100"
                                      f.txtValues3.Text = "10"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal(26.91, CDbl(f.txtValOP0.Text), 2)
                                      f.txtValues1.Text = "2..5"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({Hint, "Enter the values"}, Messages)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub InjectorSizeScalesWithTheFuelPressure()
        ' The TPI/TBI estimate with 8 selected and inputs 300, 0.8, 36 and 49 is expected to give
        ' about 20.09. A lone '.' is not a number and is refused.
        OpenEntry(Of frmAuto5)(8, Sub(f)
                                      f.cboval0.SelectedIndex = f.cboval0.Items.IndexOf("TPI/TBI (estimate)")
                                      f.cboval1.SelectedIndex = f.cboval1.Items.IndexOf("8")
                                      f.txtValues0.Text = "300"
                                      f.txtValues1.Text = "0.8"
                                      f.txtValues2.Text = "36"
                                      f.txtValues3.Text = "49"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal(20.09, CDbl(f.txtValOP0.Text), 2)
                                      f.txtValues1.Text = "."
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({Hint, "Enter the values"}, Messages)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyInputIsRefusedWithNoOutput()
        ' With txtValues1 empty, the calculation is refused: there is no output, tab 0 stays
        ' selected, and no hint appears because nothing succeeded. '12..000' is refused the same
        ' way.
        OpenEntry(Of frmAuto3)(6, Sub(f)
                                      f.txtValues0.Text = "24"
                                      f.txtValues2.Text = "1.50"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({"Enter the values"}, Messages)
                                      Assert.Equal("", f.txtValOP0.Text)
                                      Assert.Equal(0, f.TabControl1.SelectedIndex)
                                      f.txtValues1.Text = "12..000"
                                      f.MenuItem1.PerformClick()
                                      Assert.Equal({"Enter the values", "Enter the values"}, Messages)
                                      Assert.Equal("", f.txtValOP0.Text)
                                  End Sub)
    End Sub

End Class
